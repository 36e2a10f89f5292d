#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono (in Xvfb when there is no display).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Radyss.Tests -v q -nologo
export MONO_IOMAP=all
RUNNER=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
CMD=(mono "$RUNNER" tests/Radyss.Tests/bin/Debug/net48/Radyss.Tests.dll -noshadow -parallel none "$@")
if [ -z "${DISPLAY:-}" ]; then xvfb-run -a -s "-screen 0 1280x1024x24" "${CMD[@]}"; else "${CMD[@]}"; fi
