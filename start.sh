#!/usr/bin/env bash
# Starts the player here: builds it, starts the web stand-in (stubs/WebStandIn) as the program's
# proxy and points the search address at it, puts the stand-in scripts (stubs/bin) first on PATH,
# and runs the program under Mono, under Xvfb when no display is set. Arguments go to the program.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/App.vbproj
dotnet build stubs/WebStandIn/WebStandIn.vbproj
port=${INTORADIO_PROXY_PORT:-18080}
mono stubs/WebStandIn/bin/Debug/net48/WebStandIn.exe "$port" &
trap 'kill $! 2>/dev/null' EXIT
export http_proxy=http://127.0.0.1:$port PATH=$PWD/stubs/bin:$PATH MONO_IOMAP=all MONO_PATH=$PWD/src/bin/Debug/net48
cd src/bin/Debug/net48
search='GoogleSearch=http://www.google.hu/search?q='
touch beallitasok.ini
if grep -q '^GoogleSearch=' beallitasok.ini; then sed -i "s#^GoogleSearch=.*#$search#" beallitasok.ini
elif grep -q '^\[Other\]' beallitasok.ini; then sed -i "/^\[Other\]/a $search" beallitasok.ini
else printf '[Other]\n%s\n' "$search" >> beallitasok.ini; fi
if [ -z "${DISPLAY:-}" ]; then xvfb-run -a -s "-screen 0 1280x800x24" mono intoradio.exe "$@"; else mono intoradio.exe "$@"; fi
