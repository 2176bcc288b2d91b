# Sourced by start.sh and tests/run.sh: builds and starts the stand-ins the program needs here,
# the spooler's queues, the printer stand-in (its jobs in $XTS_JOBS) and, when there is no
# display, Xvfb on :99; they stop when the calling script ends.
dotnet build stubs/printer/printer.vbproj -v q -nologo
sh stubs/spooler.sh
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
