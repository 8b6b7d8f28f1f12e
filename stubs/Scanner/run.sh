#!/usr/bin/env bash
# Stand-in for the scanner: starts TD500v3 with the scanner stand-in. Builds the program,
# the device and the modem-control library, puts the device on /dev/ttyUSB0, then runs the program
# under Mono, from its folder, through the launcher that raises DataReceived (copied beside the
# program, so that Application.StartupPath stays the program's folder).
# Usage: stubs/Scanner/run.sh [STEPS [ID]]   (STEPS: see Escaner.vb; default: pasos.txt here)
set -e
cd "$(dirname "$0")"
pasos=$(realpath "${1:-pasos.txt}")
dotnet build -nologo -v q ../../src/TD500v3.vbproj
dotnet build -nologo -v q Scanner.vbproj
gcc -shared -fPIC -o bin/libmodemctl.so modemctl.c -ldl
modem=$PWD/bin/libmodemctl.so
programa=$(realpath ../../src/bin/Debug/net48)
cp bin/Debug/net48/StandIns.Scanner.exe "$programa/"
./puerto.sh /dev/ttyUSB0 "$PWD/bin/Debug/net48/StandIns.Scanner.exe" "$pasos" $2 &
trap "kill $!" EXIT
cd "$programa"
# frmverificador logs each reading to c:\logCYVINIX\LOG.txt, which Mono takes as relative to the working folder.
mkdir -p "c:/logCYVINIX"
LD_PRELOAD=$modem MONO_IOMAP=all mono StandIns.Scanner.exe --lanzar TD500v3.exe
# The first start restarts the program (Application.Restart): keep the device while it runs.
while sleep 1 && fuser -s StandIns.Scanner.exe 2>/dev/null; do :; done
