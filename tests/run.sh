#!/usr/bin/env bash
# Builds the program, the stand-ins and the tests, then runs the tests under mono on one Xvfb display.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/tests.vbproj -nologo -v q
export MONO_IOMAP=all
if [ -f stubs/mimedb.sh ]; then bash stubs/mimedb.sh; fi
Xvfb :${TEST_DISPLAY:-97} -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb 2>/dev/null || true' EXIT
export DISPLAY=:${TEST_DISPLAY:-97}
for i in $(seq 50); do [ -e /tmp/.X11-unix/X${TEST_DISPLAY:-97} ] && break; sleep 0.2; done
cd tests/bin/Debug/net48
set +e
mono xunit.console.exe tests.dll -parallel none -noappdomain | tee /tmp/webdoctor-tests-${TEST_DISPLAY:-97}.log
rc=${PIPESTATUS[0]}
set -e
# The runner's summary line: "tests  Total: N, Errors: E, Failed: F, Skipped: S, ..."
summary=$(grep -E 'Total: [0-9]+' /tmp/webdoctor-tests-${TEST_DISPLAY:-97}.log | tail -1)
if [ -z "$summary" ]; then echo "no test summary"; exit 1; fi
total=$(echo "$summary" | sed -E 's/.*Total: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
skipped=$(echo "$summary" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $rc
