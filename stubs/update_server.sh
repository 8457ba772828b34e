#!/bin/sh
# Stand-in for the maker's update server: serves DIR/version.txt (default: update/ beside this
# file), the newest version number, over HTTP on 127.0.0.1:PORT. Usage: update_server.sh [PORT] [DIR]
exec python3 -m http.server "${1:-8765}" --bind 127.0.0.1 --directory "${2:-$(dirname "$0")/update}"
