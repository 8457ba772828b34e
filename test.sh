#!/bin/sh
# Builds the program and the pty help for the meter stand-in, then runs all tests under Xvfb.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -o stubs/ptyfix.so stubs/ptyfix.c -ldl
MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/ptyfix.so" xvfb-run -a dotnet test tests
