#!/usr/bin/env bash
# Builds the player and its tests and runs the tests under Mono and Xvfb, with a window manager; the last line is
# "N passed, N failed". An argument (a regular expression) runs only the tests whose full name
# matches it. The tests run in the terminal's foreground process group with no input, so that a
# terminal on standard input cannot stop them (or the ffmpeg they start) with SIGTTIN/SIGTTOU.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj
cd tests/bin/Debug/net48
export INTORADIO_TESTS="${1:-}"
MONO_PATH=$PWD MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x800x24" bash -c 'openbox & sleep 1; timeout --foreground 1500 mono intoradio.Tests.exe </dev/null'
