#!/usr/bin/env bash
# Builds the program, its SetupAPI stand-in and the tests, then runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build DeviceManager.Tests.vbproj -c Release -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
# The settings that the tests store go to Mono's registry under this HOME, not the user's.
export HOME=$(mktemp -d)
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    bin/Release/net48/DeviceManager.Tests.dll -noshadow -parallel none
