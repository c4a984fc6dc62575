#!/bin/bash
# Starts the device stand-in with the example registers on one end of a pseudo-terminal pair and
# the program on the other: in the first window type the port /tmp/galrerix/porta and node 1.
# Build first with the README's test command.
cd "$(dirname "$0")"
dir=/tmp/galrerix
mkdir -p $dir
socat pty,raw,echo=0,link=$dir/porta pty,raw,echo=0,link=$dir/device &
sleep 1
mono stubs/Device/bin/Debug/net48/Device.exe $dir/device stubs/Device/registers.txt 1 > $dir/device.log &
LANG=it_IT.UTF-8 MONO_IOMAP=all LD_PRELOAD=$PWD/stubs/ttyshim.so mono src/bin/Debug/net48/GalreRix.exe
kill %2 %1
