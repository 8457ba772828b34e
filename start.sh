#!/bin/sh
# Builds and starts the program against the stand-ins from stubs/: meters 1 and 2 on the port
# /tmp/mbusokuma-tty and the update server on 127.0.0.1:8765; the settings are pointed at them.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -o stubs/ptyfix.so stubs/ptyfix.c -ldl
dotnet build src
ini=src/bin/Debug/net48/mbusokuma.ini
touch "$ini" && sed -i '/^port=/d;/^update=/d' "$ini"
printf 'port=/tmp/mbusokuma-tty\nupdate=http://127.0.0.1:8765/version.txt\n' >> "$ini"
stubs/meter.py /tmp/mbusokuma-tty 1:12345678:1234:5678:6550 2:87654321:42:100:2000 & meters=$!
stubs/update_server.sh 8765 & server=$!
trap 'kill $meters $server' EXIT
display=""; [ -n "$DISPLAY" ] || display="xvfb-run -a"
# Mono names other processes after their runtime's file: a copy named MBUSOkuma lets a second
# copy of the program see the first one and exit.
cp "$(command -v mono)" src/bin/Debug/net48/MBUSOkuma
MONO_IOMAP=all LD_PRELOAD="$PWD/stubs/ptyfix.so" $display src/bin/Debug/net48/MBUSOkuma src/bin/Debug/net48/MBUSOkuma.exe
