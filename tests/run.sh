#!/usr/bin/env bash
# Builds the tests (which builds src and stubs) and runs them under Mono with the xunit
# console runner on a virtual display. Extra arguments go to the runner.
set -euo pipefail
cd "$(dirname "$0")/.."

export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
dotnet build tests/RoomPaymentLite.Tests.vbproj

packages="$(dotnet nuget locals global-packages -l | sed -n 's/^global-packages: *//p')"
packages="${packages:-$HOME/.nuget/packages}"
runner="$(find "$packages" -path '*/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe' -print -quit)"
if [ -z "$runner" ]; then
    echo "xunit.console.exe (xunit.runner.console 2.9.3, net472) not found under $packages" >&2
    exit 1
fi

# One thread, one application domain: Windows Forms under Mono wants both.
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Debug/net48/RoomPaymentLite.Tests.dll \
    -parallel none -noappdomain "$@"
