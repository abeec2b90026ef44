#!/usr/bin/env bash
# Start script: builds FenriLia with its stand-ins, lays the virtual cable (socat's pseudo-terminal
# pair: COM1 in the program's folder, SCHEDA for the board), starts the LANRODEX board stand-in on
# the far end and runs the program through the starter, with the ioctl wrapper preloaded, the MCI
# stand-in on LD_LIBRARY_PATH and MONO_IOMAP=all. Ends what it started when the program closes.
# Arguments go to the board: [oscillator resistor in ohm] [model code].
set -e
qui=$(cd "$(dirname "$0")" && pwd)
make -s -C "$qui"
dotnet build -nologo -v q "$qui/Avvio/Avvio.vbproj"
dotnet build -nologo -v q "$qui/Scheda/Scheda.vbproj"
export LD_PRELOAD=$qui/bin/libpty_ioctl.so LD_LIBRARY_PATH=$qui/bin MONO_IOMAP=all
cd "$qui/Avvio/bin/Debug/net48"
socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=SCHEDA &
cavo=$!
trap 'kill $cavo $scheda 2>/dev/null' EXIT
while [ ! -e SCHEDA ]; do sleep 0.1; done
mono "$qui/Scheda/bin/Debug/net48/Scheda.exe" SCHEDA "$@" &
scheda=$!
mono Avvio.exe
