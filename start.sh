#!/bin/sh
# The start command: builds the program, starts the spooler's queues, the printer stand-in (its
# jobs land in $XTS_JOBS, ./jobs by default) and, when there is no display, Xvfb on :99; then
# runs the program under Mono.
set -e
cd "$(dirname "$0")"
dotnet build src/xtifsbmt.vbproj -v q -nologo
dotnet build stubs/printer/printer.vbproj -v q -nologo
sh stubs/spooler.sh
XTS_JOBS="${XTS_JOBS:-$PWD/jobs}"
mono stubs/printer/bin/Debug/net48/printer.exe "$XTS_JOBS" &
printer=$!
trap 'kill $printer $xvfb 2>/dev/null || true' EXIT
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    xvfb=$!
    export DISPLAY=:99
fi
cd src/bin/Debug/net48
MONO_IOMAP=all mono xtifsbmt.exe
