#!/bin/bash
# ./run.sh test: builds everything and runs all the tests. ./run.sh start [version]: builds and starts
# the program. Both start the stand-ins of stubs/ (the site answering that version, "3" when none is
# given), and Xvfb where there is no display.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
trap 'kill $(jobs -p) 2>/dev/null || true' EXIT
dotnet build stubs -nologo -v q
dotnet build tests -nologo -v q
(cd stubs && exec mono bin/Debug/net48/stubs.exe "${@:2}") &
for _ in {1..100}; do (echo >/dev/tcp/127.0.0.1/8731) 2>/dev/null && break; sleep 0.2; done
if [ -z "$DISPLAY" ]; then
    Xvfb :97 -screen 0 1024x768x24 >/dev/null 2>&1 &
    export DISPLAY=:97
    sleep 1
fi
if [ "$1" = test ]; then
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/tests.dll
else
    mono src/bin/Debug/net48/quavevel.exe
fi
