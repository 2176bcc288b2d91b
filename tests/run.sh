#!/bin/sh
# The test command: builds everything, starts the spooler's queues, the printer stand-in and (when
# there is no display) Xvfb, then runs the tests under Mono.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/tests.vbproj -v q -nologo
dotnet build stubs/printer/printer.vbproj -v q -nologo
sh stubs/spooler.sh
export XTS_JOBS="$(mktemp -d)" HOME="$(mktemp -d)" MONO_IOMAP=all MONO_ENV_OPTIONS=--debug
mono stubs/printer/bin/Debug/net48/printer.exe "$XTS_JOBS" &
printer=$!
trap 'kill $printer $xvfb 2>/dev/null || true' EXIT
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    xvfb=$!
    export DISPLAY=:99
fi
sleep 2
kill -0 $printer
dotnet test tests/tests.vbproj --no-build
