#!/usr/bin/env bash
# Builds GarreNia, its tests, the device stand-in and the pty shim, then runs the tests under Mono
# on a virtual display.
set -e
cd "$(dirname "$0")"
dotnet build tests/GarreNia.Tests
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
runner="$(dotnet nuget locals global-packages --list | sed "s/^global-packages: //")xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
xvfb-run -a env LD_PRELOAD="$PWD/stubs/ptyshim.so" MONO_IOMAP=all \
    mono "$runner" tests/GarreNia.Tests/bin/Debug/net48/GarreNia.Tests.dll -noshadow -parallel none "$@"
