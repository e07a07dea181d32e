#!/usr/bin/env bash
# Starts the program against the sign stand-in: builds what is needed, puts the stand-in on COM1 in
# the program's folder (socat links the pseudo-terminal there), runs the program under mono with the
# modem-line library preloaded, and stops the stand-in when the program exits.
# Arguments go to the stand-in: [--password P] [--key K] [--files FOLDER]
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
gcc -shared -fPIC -o "$root/stubs/ptymodem.so" "$root/stubs/ptymodem.c" -ldl
dotnet build -nologo -v q "$root/src"
dotnet build -nologo -v q "$root/stubs/SignStandIn"
cd "$root/src/bin/Debug/net48"
rm -f COM1
socat pty,link=COM1,raw,echo=0 EXEC:"mono $root/stubs/SignStandIn/bin/Debug/net48/SignStandIn.exe --line COM1 $*" &
trap 'kill $! 2>/dev/null' EXIT
until [ -e COM1 ]; do sleep 0.2; done
sleep 2
LD_PRELOAD="$root/stubs/ptymodem.so" MONO_IOMAP=all mono GasPriceManager.exe
