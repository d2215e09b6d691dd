#!/usr/bin/env bash
# Builds the programs and the tests, then runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Games.sln
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
# Xvfb writes its display number to the file only once it takes connections.
ready=$(mktemp)
log=$(mktemp)
Xvfb -displayfd 3 -screen 0 1024x768x24 -nolisten tcp 3>"$ready" 2>/dev/null &
xvfb=$!
trap 'kill $xvfb; wait $xvfb || true; rm -f "$ready" "$log"' EXIT
for _ in $(seq 100); do [ -s "$ready" ] && break; sleep 0.1; done
# Now and then Mono's first XOpenDisplay under the runner returns nothing, and every test
# fails on it at once; only such a run is tried again.
for _ in 1 2 3; do
  rc=0
  DISPLAY=:$(cat "$ready") MONO_IOMAP=all timeout 900 mono \
    "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -noappdomain \
    2>&1 | tee "$log" || rc=$?
  grep -q "Could not open display" "$log" || break
done
exit $rc
