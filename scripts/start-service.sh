#!/usr/bin/env bash
# Starts the stand-ins and runs the service TeldaNex.exe under mono-service. Its first tick comes 10 minutes later.
# Log: 001_TeldaNex/src/bin/Debug/net48/logs/TeldaNex.log; event log entries: .run/eventlog.
ROOT=$(cd "$(dirname "$0")/.." && pwd)
. "$ROOT/scripts/setup.sh"
cd "$ROOT/001_TeldaNex/src/bin/Debug/net48"
mono-service -l:"$RUN_DIR/TeldaNex.lock" -d:"$PWD" TeldaNex.exe
echo "TeldaNex.exe runs under mono-service (lock file $RUN_DIR/TeldaNex.lock)"
