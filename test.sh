#!/bin/bash
# Installs what is missing, builds the program, the stand-ins and the tests, and runs the tests.
set -e
cd "$(dirname "$0")"
need=""
for p in mono-devel xvfb socat gcc xauth; do dpkg -s $p >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
gcc -shared -fPIC -o stubs/ttyshim.so stubs/ttyshim.c -ldl
dotnet build stubs/Device/Device.vbproj -nologo -v q
dotnet build tests/Tests.vbproj -nologo -v q
cd tests/bin/Debug/net48
LANG=it_IT.UTF-8 MONO_IOMAP=all LD_PRELOAD=$OLDPWD/stubs/ttyshim.so xvfb-run -a mono xunit.console.exe Tests.dll -noappdomain -parallel none
