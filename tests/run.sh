#!/bin/sh
# The test command: builds everything, starts the stand-ins (stubs/standins.sh), then runs the
# tests under Mono.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/tests.vbproj -v q -nologo
export XTS_JOBS="$(mktemp -d)" HOME="$(mktemp -d)" MONO_IOMAP=all MONO_ENV_OPTIONS=--debug
. stubs/standins.sh
dotnet test tests/tests.vbproj --no-build
