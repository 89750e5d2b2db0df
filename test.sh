#!/usr/bin/env bash
# Builds every part (Backend.slnx) and runs all the tests; the last line sums them up.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
log=$(mktemp)
status=0
dotnet build Backend.slnx -nologo -v q || exit 1
dotnet test Backend.slnx --no-build -nologo 2>&1 | tee -a "$log" || status=1
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
failed=$(grep -oE 'Failed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
[ "$passed" -gt 0 ] || status=1
echo "$passed passed, $failed failed"
exit $status
