#!/usr/bin/env bash
# Starts GarreNia against the device stand-in: builds what it needs, joins the stand-in to a
# pseudo-terminal, writes Init.txt beside the program when there is none yet (that port, one
# channel), and runs the program with the pty shim on the display in DISPLAY.
set -e
cd "$(dirname "$0")"
dotnet build src/GarreNia.vbproj
dotnet build stubs/DeviceStub/DeviceStub.vbproj
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
program=src/bin/Debug/net48
port="${TMPDIR:-/tmp}/garrenia-device"
socat pty,raw,echo=0,link="$port" EXEC:"mono $PWD/stubs/DeviceStub/bin/Debug/net48/DeviceStub.exe" &
trap 'kill $!' EXIT
while [ ! -e "$port" ]; do sleep 0.1; done
[ -e "$program/Init.txt" ] || printf '%s\n1\n' "$port" > "$program/Init.txt"
LD_PRELOAD="$PWD/stubs/ptyshim.so" MONO_IOMAP=all mono "$program/GarreNia.exe"
