#!/usr/bin/env bash
# Starts the program on the display that DISPLAY names, with port 1 on the loopback device
# stand-in (stubs/loopback.sh). On a machine with no display: xvfb-run -a ./run.sh
set -eu
cd "$(dirname "$0")"
dotnet build --nologo -v q src/ActivComport.vbproj
stubs/loopback.sh mono src/bin/Debug/net48/ActivComport.exe
