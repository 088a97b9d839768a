#!/bin/bash
# Builds the program and runs its tests under Xvfb.
set -e
cd "$(dirname "$0")/.."
bash scripts/setup.sh
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
xvfb-run -a -s "-screen 0 1024x768x24" \
  mono "$runner" tests/bin/Debug/net48/InfoMotherboardfinal.Tests.dll -parallel none
