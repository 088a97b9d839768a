#!/bin/bash
# Builds the program and starts it, with the stand-ins of stubs/ first on PATH.
set -e
cd "$(dirname "$0")/.."
bash scripts/setup.sh > /dev/null
PATH="$PWD/stubs:$PATH" exec mono src/bin/Debug/net48/InfoMotherboardfinal.exe
