#!/usr/bin/env bash
# Builds and runs the tests: xunit under mono, on a virtual display, with port 1 on the loopback
# device stand-in (stubs/loopback.sh).
set -eu
cd "$(dirname "$0")"
packages="mono-devel libmono-system-windows-forms4.0-cil xvfb xauth socat gcc"
if ! dpkg -s $packages >/dev/null 2>&1; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $packages
fi
dotnet build tests/ActivComport.Tests.vbproj
runner=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
xvfb-run -a stubs/loopback.sh mono "$runner" tests/bin/Debug/net48/ActivComport.Tests.dll -parallel none
