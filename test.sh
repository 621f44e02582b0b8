#!/bin/bash
# Builds the program and its tests and runs the tests under xvfb-run, with the stand-ins for host
# commands first on PATH and a Czech culture.
set -e
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj -nologo -v q
export PATH="$PWD/stubs:$PATH" LANG=cs_CZ.UTF-8 MONO_IOMAP=all
xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -noshadow "$@"
