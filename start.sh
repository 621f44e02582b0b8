#!/bin/bash
# Builds the program and starts it as a user does: with the stand-in web server for the update
# check on 127.0.0.1:18080 (reached through http_proxy), the stand-ins for host commands first on
# PATH, a Czech culture, and under xvfb-run where there is no display.
set -e
cd "$(dirname "$0")"
dotnet build src/GoldTimeOff.vbproj -nologo -v q
dotnet build stubs/WebServer/WebServer.vbproj -nologo -v q
mono stubs/WebServer/bin/Debug/net48/WebServer.exe 18080 stubs/WebServer/www &
server=$!
trap 'kill $server' EXIT
export PATH="$PWD/stubs:$PATH" LANG=cs_CZ.UTF-8 MONO_IOMAP=all http_proxy=http://127.0.0.1:18080
if [ -n "$DISPLAY" ]; then
    mono src/bin/Debug/net48/GoldTimeOff.exe "$@"
else
    xvfb-run -a mono src/bin/Debug/net48/GoldTimeOff.exe "$@"
fi
