#!/usr/bin/env bash
# Builds and starts the program with the module stand-in (stubs/ModuleStandIn) playing the two
# modules of its example file on loopback; the module search is pointed at 127.255.255.255.
# The stand-in prints each request and its answer, and stops when the program ends.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/MM4ZProgrammer.vbproj -c Release -nologo -v q >/dev/null
dotnet build stubs/ModuleStandIn -c Release -nologo -v q >/dev/null
bin=src/bin/Release/net48
ini=$bin/MM4ZProgrammer.ini
if [ -f "$ini" ] && grep -q '^SearchAddress=' "$ini"; then
  sed -i 's/^SearchAddress=.*/SearchAddress=127.255.255.255/' "$ini"
else
  echo "SearchAddress=127.255.255.255" >> "$ini"
fi
mono stubs/ModuleStandIn/bin/Release/net48/ModuleStandIn.exe stubs/ModuleStandIn/modules.txt &
standin=$!
trap 'kill $standin 2>/dev/null' EXIT
if [ -n "${DISPLAY:-}" ]; then
  mono "$bin/MM4ZProgrammer.exe"
else
  xvfb-run -a mono "$bin/MM4ZProgrammer.exe"
fi
