#!/bin/bash
# Installs what the program and its tests need (Debian's packages, NuGet's), builds both and
# sets up the printer.
set -e
cd "$(dirname "$0")/.."
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-xml-linq4.0-cil
  libgdiplus xvfb cups printer-driver-cups-pdf poppler-utils"
if ! dpkg -s $packages > /dev/null 2>&1; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $packages
fi
dotnet build tests/InfoMotherboardfinal.Tests.vbproj
bash scripts/printer.sh
