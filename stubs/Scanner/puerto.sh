#!/usr/bin/env bash
# Stand-in for the scanner (issue 4): puts the device on the serial port LINK (a socat pty there).
# The device starts when a program opens the port and stops when the port closes, so, as with a
# real serial port, nothing sent while the port was closed is read later.
# Usage: puerto.sh LINK DEVICE.exe STEPS [ID]
trap 'kill $p 2>/dev/null; wait $p; exit' TERM INT HUP
link=$1; shift
while :; do
    socat pty,rawer,link="$link",wait-slave EXEC:"mono $*" & p=$!
    wait $p || sleep 1
done
