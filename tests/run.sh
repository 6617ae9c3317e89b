#!/bin/bash
# Builds the program and its tests, starts the stand-ins from stubs/, and runs the tests with Mono
# on the display that DISPLAY names, else under Xvfb.
set -e
cd "$(dirname "$0")/.."
dotnet build -nologo -v q tests/MadadServer.Tests >/dev/null
stubs/SqlServer/start 1433
stubs/MadadService/start 8085
stubs/Printer/start
if [ -z "$DISPLAY" ]; then
    Xvfb :98 -screen 0 1280x900x24 >/dev/null 2>&1 &
    export DISPLAY=:98
fi
cd tests/MadadServer.Tests/bin/Debug/net48
LANG=C.UTF-8 MONO_IOMAP=all mono xunit.console.exe MadadServer.Tests.dll -noappdomain -parallel none
