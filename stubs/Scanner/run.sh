#!/usr/bin/env bash
# Stand-in for the scanner (issue 4): starts TD500v3 with the scanner stand-in. Builds the program,
# the device and the modem-control library, puts the device on /dev/ttyUSB0, then runs the program
# under Mono through the launcher that raises DataReceived (copied beside the program, so that
# Application.StartupPath stays the program's folder).
# Usage: stubs/Scanner/run.sh [STEPS [ID]]   (STEPS: see Escaner.vb; default: pasos.txt here)
set -e
cd "$(dirname "$0")"
pasos=$(realpath "${1:-pasos.txt}")
programa=../../src/bin/Debug/net48
dotnet build -nologo -v q ../../src/TD500v3.vbproj
dotnet build -nologo -v q Scanner.vbproj
gcc -shared -fPIC -o bin/libmodemctl.so modemctl.c -ldl
cp bin/Debug/net48/StandIns.Scanner.exe $programa/
./puerto.sh /dev/ttyUSB0 $programa/StandIns.Scanner.exe "$pasos" $2 &
trap "kill $!" EXIT
LD_PRELOAD=$PWD/bin/libmodemctl.so MONO_IOMAP=all mono $programa/StandIns.Scanner.exe --lanzar $programa/TD500v3.exe
