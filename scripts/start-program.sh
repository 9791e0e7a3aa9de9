#!/usr/bin/env bash
# Starts the stand-ins and opens the program's Main window (under Xvfb :77 when there is no display).
# Log: 002_JalsaTor/src/bin/Debug/net48/logs/JalsaTor.log.
ROOT=$(cd "$(dirname "$0")/.." && pwd)
. "$ROOT/scripts/setup.sh"
cd "$ROOT/002_JalsaTor/src/bin/Debug/net48"
exec mono JalsaTor.exe
