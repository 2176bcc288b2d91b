#!/bin/sh
# The start command: builds the program, starts the stand-ins (stubs/standins.sh; jobs land in
# $XTS_JOBS, ./jobs by default), then runs the program under Mono.
set -e
cd "$(dirname "$0")"
dotnet build src/xtifsbmt.vbproj -v q -nologo
export XTS_JOBS="${XTS_JOBS:-$PWD/jobs}"
. stubs/standins.sh
cd src/bin/Debug/net48
MONO_IOMAP=all mono xtifsbmt.exe
