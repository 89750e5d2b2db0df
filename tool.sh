#!/usr/bin/env bash
# Builds the service manager and the report server into one folder (out/, or OUT) and starts the
# manager there under Mono, with the stand-ins for the Windows service manager and firewall (stubs/)
# on PATH. The server is published as a framework-dependent single file, so that its dependencies
# and the manager's do not overwrite each other.
set -euo pipefail
cd "$(dirname "$0")"
out="$(realpath -m "${OUT:-out}")"
dotnet build 004_GARLERIX/src/App.vbproj -nologo -v q -o "$out"
dotnet publish 003_systemreportservice/src -nologo -v q -o "$out" --use-current-runtime --self-contained false -p:PublishSingleFile=true
export PATH="$PWD/stubs:$PATH" MONO_IOMAP=all
cd "$out"
if [ -n "${DISPLAY:-}" ]; then exec mono App.exe; else exec xvfb-run -a mono App.exe; fi
