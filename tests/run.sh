#!/usr/bin/env bash
# Builds the program, the radio stand-in and the tests, then runs the tests under Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build stubs/RadioStandIn/RadioStandIn.vbproj -v q -nologo
gcc -shared -fPIC -o stubs/libptyioctl.so stubs/ptyioctl.c -ldl
dotnet build tests/DTXP2PCPS.Tests/DTXP2PCPS.Tests.vbproj -v q -nologo
cd tests/DTXP2PCPS.Tests/bin/Debug/net48
MONO_IOMAP=all LD_PRELOAD="$PWD/../../../../../stubs/libptyioctl.so" \
  xvfb-run -a -s "-screen 0 1280x1024x24" mono DTXP2PCPS.Tests.exe
