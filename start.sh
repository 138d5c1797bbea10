#!/usr/bin/env bash
# Builds the program and starts it beside the radio stand-in (stubs/), in the program's folder,
# with a PDF printer and a PDF viewer for its help file. Arguments go to the program.
set -euo pipefail
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
need=""
for p in mono-complete gcc libc6-dev cups printer-driver-cups-pdf xdg-utils mupdf; do
  dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
if [ -n "$need" ]; then apt-get update -q && apt-get install -y -q $need; fi
bash stubs/pdf-printer.sh
dotnet build src/DTXP2PCPS.vbproj -v q -nologo
dotnet build stubs/RadioStandIn/RadioStandIn.vbproj -v q -nologo
gcc -shared -fPIC -o stubs/libptyioctl.so stubs/ptyioctl.c -ldl
lib="$PWD/stubs/libptyioctl.so"
radio="$PWD/stubs/RadioStandIn/bin/Debug/net48/RadioStandIn.exe"
cd src/bin/Debug/net48
mono "$radio" 3 2>radio.log &
radio_pid=$!
trap 'kill "$radio_pid" 2>/dev/null || true' EXIT
while [ ! -e COM3 ]; do sleep 0.2; done
MONO_IOMAP=all LD_PRELOAD="$lib" mono DTXP2PCPS.exe "$@"
