#!/bin/bash
# Starts MadadServer with its stand-ins from stubs/, on the display that DISPLAY names, else under Xvfb.
set -e
cd "$(dirname "$0")"
dotnet build -nologo -v q src/MadadServer.vbproj >/dev/null
stubs/SqlServer/start 1433
stubs/MadadService/start 8085
stubs/Printer/start
# The setting MadadServer_Madad_Service_Madad points the program at the service stand-in.
sed -i 's#http://[^<]*/Webservice/madad.asmx#http://127.0.0.1:8085/Webservice/madad.asmx#' src/bin/Debug/net48/MadadServer.exe.config
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x900x24 >/dev/null 2>&1 &
    export DISPLAY=:99
fi
cd src/bin/Debug/net48
LANG=C.UTF-8 MONO_IOMAP=all exec mono MadadServer.exe
