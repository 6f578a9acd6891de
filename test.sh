#!/usr/bin/env bash
# Builds src, stubs and tests, then runs the tests under Mono (with a virtual display where none is set).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
packages="${NUGET_PACKAGES:-$HOME/.nuget/packages}"
run=(mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll)
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then xvfb-run -a "${run[@]}"; else "${run[@]}"; fi
