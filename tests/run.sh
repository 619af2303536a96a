#!/bin/bash
# Builds everything and runs all tests under Xvfb, in the /dev namespace of stubs/start.sh.
set -e
cd "$(dirname "$0")/.."
dotnet build -nologo -v q stubs/Modul/Modul.vbproj
dotnet build -nologo -v q tests/PCC.Tests/PCC.Tests.vbproj
cd tests/PCC.Tests/bin/Debug/net48
timeout 1800 xvfb-run -a -s "-screen 0 1280x1024x24" ../../../../../stubs/start.sh --run \
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" PCC.Tests.dll --noresult
