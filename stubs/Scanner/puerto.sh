#!/usr/bin/env bash
# Stand-in for the scanner: puts the device on the serial port LINK. The device runs all
# the time on a Unix socket; each time a program opens the port, a new socat pty at LINK joins it
# to the device until the port is closed, so, as with a serial port, nothing sent while the port
# was closed is read later.
# Usage: puerto.sh LINK DEVICE.exe STEPS [ID]
link=$1
socket=$(mktemp -u)
mono "$2" "$socket" "$3" $4 & d=$!
trap 'kill $p $d 2>/dev/null; wait; rm -f "$socket"; exit' TERM INT HUP
while [ ! -S "$socket" ]; do sleep 0.1; done
while :; do
    socat pty,rawer,link="$link",wait-slave,pty-interval=0.01 UNIX-CONNECT:"$socket" & p=$!
    wait $p || sleep 0.2
done
