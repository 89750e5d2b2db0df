#!/usr/bin/env bash
# Builds every part (Backend.slnx) and runs all the tests: the .NET ones with dotnet test, the net48
# ones with xunit's console runner under Mono and Xvfb, the service manager's with the server published
# beside it and the stand-ins of stubs/ on PATH. The last line sums them up.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
log=$(mktemp)
status=0
dotnet build Backend.slnx -nologo -v q -clp:ErrorsOnly || exit 1
dotnet test Backend.slnx --no-build -nologo 2>&1 | tee -a "$log" || status=1
dotnet publish 003_systemreportservice/src -nologo -v q -clp:ErrorsOnly -o tests/ServiceManager.Tests/bin/Debug/net48 \
  --use-current-runtime --self-contained false -p:PublishSingleFile=true || exit 1
export PATH="$PWD/stubs:$PATH"
xunit=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
for tests in tests/ServiceManager.Tests/bin/Debug/net48/ServiceManager.Tests.dll tests/AxCalroRix.Tests/bin/Debug/net48/AxCalroRix.Tests.dll; do
  xvfb-run -a mono "$xunit" "$tests" 2>&1 | tee -a "$log" || status=1
done
passed=$(grep -oE 'Passed: +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
passed=$((passed + $(grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' "$log" | awk -F'[ ,]+' '{s+=$2-$4-$6-$8} END {print s+0}')))
failed=$(grep -oE '(Failed|Errors): +[0-9]+' "$log" | awk '{s+=$2} END {print s+0}')
[ "$passed" -gt 0 ] || status=1
echo "$passed passed, $failed failed"
exit $status
