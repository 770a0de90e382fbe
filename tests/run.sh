#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on an Xvfb display, with the
# COM port stand-in (COM3) and an empty home folder, so no user's settings are touched.
set -eu
cd "$(dirname "$0")"
dotnet build ComSwitcher64.Tests.vbproj -v quiet -nologo
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
cd bin/Debug/net48
export HOME=$(mktemp -d)
rm -f modemlines.log
../../../../stubs/comports.sh COM3 -- xvfb-run -a mono "$runner" ComSwitcher64.Tests.dll -parallel none -noshadow
