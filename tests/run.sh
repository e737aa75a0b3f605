#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests in an X server of their own.
set -e
cd "$(dirname "$0")/.."
bash stubs/build.sh
dotnet build -c Release -v q -nologo tests/Servosteuerung.Tests.vbproj
xvfb-run -a -s "-screen 0 1280x1024x24" env LD_PRELOAD="$PWD/stubs/pty/libptymodem.so" \
    mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe \
    tests/bin/Release/net48/Servosteuerung.Tests.dll "$@"
