#!/usr/bin/env bash
# Builds everything and runs all tests, with the stand-in service (stubs/evnodex_api.py, on the port
# that the test projects' App.config names) and a virtual display for the forms.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 002_VALREFEN/tests/VALREFEN.EvnoDex.Tests.csproj
dotnet build 001_VALREFEN/tests/App.Tests.vbproj
python3 stubs/evnodex_api.py 8711 stubs/data 2>/dev/null &
stub=$!
trap 'kill $stub' EXIT
sleep 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
xvfb-run -a mono "$runner" 002_VALREFEN/tests/bin/Debug/net48/VALREFEN.EvnoDex.Tests.dll \
    001_VALREFEN/tests/bin/Debug/net48/App.Tests.dll -noshadow
