#!/usr/bin/env bash
# Stand-in for the NORAD catalogue server that the orbit window's "Update NORAD TLEs database"
# downloads from: serves the TLE family files of stubs/norad/ (the names lst_norad.txt lists) over
# HTTP on 127.0.0.1 only. Usage: bash stubs/norad-server.sh [PORT]   (default 8000)
cd "$(dirname "$0")/norad" && exec python3 -m http.server "${1:-8000}" --bind 127.0.0.1
