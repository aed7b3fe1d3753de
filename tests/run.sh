#!/usr/bin/env bash
# Builds every part and runs all tests under Mono (with Xvfb when there is no display).
set -o pipefail
cd "$(dirname "$0")/.."
dotnet build TigerPM.sln -nologo -v q || exit 1
# Mono's default thread suspend mode hangs inside the embedded Firebird engine.
export MONO_THREADS_SUSPEND=coop
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
x=""; [ -z "$DISPLAY" ] && x="xvfb-run -a"
cd tests/TigerPM.Tests/bin/Debug/net48 || exit 1
$x mono "$runner" TigerPM.Tests.dll -parallel none -noshadow
