#!/usr/bin/env bash
# Builds everything and runs all tests under Mono against fresh stand-ins; ends with "N passed, N failed".
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export RUN_DIR="$ROOT/.run/tests"
# Fresh stand-ins with empty data for each run: stop those that a start command or an earlier run recorded.
for f in "$ROOT"/.run/*.pid "$RUN_DIR"/*.pid; do
  [ -f "$f" ] && kill "$(cat "$f")" 2>/dev/null && sleep 1
  rm -f "$f"
done
rm -rf "$RUN_DIR"
. "$ROOT/scripts/setup.sh"
set +e
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
passed=0; failed=0
for t in 001_TeldaNex/TeldaNex.Tests/bin/Debug/net48/TeldaNex.Tests.dll 002_JalsaTor/JalsaTor.Tests/bin/Debug/net48/JalsaTor.Tests.dll; do
  mono "$runner" "$ROOT/$t" -parallel none -xml "$RUN_DIR/$(basename "$t").xml" | tee "$RUN_DIR/$(basename "$t").out"
  p=$(grep -o 'passed="[0-9]*"' "$RUN_DIR/$(basename "$t").xml" | head -n 1 | tr -dc 0-9)
  f=$(grep -o 'failed="[0-9]*"' "$RUN_DIR/$(basename "$t").xml" | head -n 1 | tr -dc 0-9)
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-1}))
done
for n in SqlServer MobileWebService; do stop_stub $n; done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
