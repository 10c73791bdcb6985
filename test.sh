#!/usr/bin/env bash
# Builds the player and its tests and runs the tests under Mono and Xvfb; the last line is
# "N passed, N failed". An argument runs only the tests whose full name matches it.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
cd tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x800x24" mono intoradio.Tests.exe "$@"
