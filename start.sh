#!/usr/bin/env bash
# Starts Whrdz, for the player named by the first argument if one is given, with the dictionary
# stand-in from stubs/, under Xvfb when there is no display. test.sh installs and builds it first.
set -u
cd "$(dirname "$0")"
source stubs/dictionary.sh
if [ -n "${DISPLAY:-}" ]; then
    mono src/bin/Debug/net48/Whrdz.exe "$@"
else
    xvfb-run -a mono src/bin/Debug/net48/Whrdz.exe "$@"
fi
