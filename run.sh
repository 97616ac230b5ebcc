#!/bin/bash
# ./run.sh test   installs what is missing, builds, and runs all tests under Xvfb against the VIES stand-in
# ./run.sh start  builds and starts the program against the VIES stand-in (under Xvfb when no $DISPLAY)
set -e -o pipefail
cd "$(dirname "$0")"
packages="mono-devel libmono-system-windows-forms4.0-cil xvfb xauth"
if ! dpkg -s $packages >/dev/null 2>&1; then
    apt-get update -qq && apt-get install -y -qq $packages >/dev/null
fi
dotnet build stubs/ViesStub/ViesStub.vbproj -nologo -v q
if [ "$1" = test ]; then dotnet build tests/App.Tests/App.Tests.vbproj -nologo -v q; else dotnet build src/App.vbproj -nologo -v q; fi

mono stubs/ViesStub/bin/Debug/net48/ViesStub.exe 8765 &
stub=$!
trap 'kill $stub' EXIT
for i in $(seq 50); do (echo >/dev/tcp/127.0.0.1/8765) 2>/dev/null && break; sleep 0.2; done
export http_proxy=http://127.0.0.1:8765 MONO_IOMAP=all

case "$1" in
test)
    runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
    out=$(mktemp)
    status=0
    xvfb-run -a mono "$runner" tests/App.Tests/bin/Debug/net48/App.Tests.dll -noappdomain | tee "$out" || status=$?
    grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' "$out" | awk '{ gsub(",", ""); print "Tests: " $2 - $6 " passed, " $4 + $6 " failed" }'
    exit $status ;;
start)
    if [ -n "$DISPLAY" ]; then mono src/bin/Debug/net48/App.exe; else xvfb-run -a mono src/bin/Debug/net48/App.exe; fi ;;
*)
    echo "usage: ./run.sh test|start" >&2; exit 2 ;;
esac
