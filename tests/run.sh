#!/usr/bin/env bash
# Builds every part and runs all tests under Mono (with Xvfb when there is no display).
set -o pipefail
cd "$(dirname "$0")/.."
dotnet build TigerPM.sln -nologo -v q || exit 1
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
x=""; [ -z "$DISPLAY" ] && x="xvfb-run -a"
$x mono "$runner" tests/TigerPM.Tests/bin/Debug/net48/TigerPM.Tests.dll -parallel none -noshadow
