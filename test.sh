#!/bin/bash
# Builds the program, the stand-ins and the tests, loads the database and runs the tests under Xvfb.
set -e -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
export MONO_DEBUG=no-gdb-backtrace
bash db/start.sh
dotnet build WELTEVIK.sln -c Release -v q -nologo
# A virtual display of our own, so that a hung runner can be killed for sure.
n=90
while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
Xvfb :$n -screen 0 1280x800x24 -ac -nolisten tcp >/dev/null 2>&1 &
XVFB=$!
trap 'kill $XVFB 2>/dev/null || true' EXIT
export DISPLAY=:$n
sleep 1
run_tests() {
  timeout -k 10 600 mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
    tests/bin/Release/net48/WELTEVIK.Tests.dll -parallel none -noshadow 2>&1 | tee /tmp/weltevik-tests.txt
}
# Mono now and then aborts in its own finalizer (heap corruption seen in libgdiplus) before the runner can
# report; a run that ends without its summary is run again, up to three runs in all.
for attempt in 1 2 3; do
  status=0
  run_tests || status=$?
  grep -q "=== TEST EXECUTION SUMMARY ===" /tmp/weltevik-tests.txt && break
  echo "The test runner ended without a summary (exit $status)."
done
rm -f mono_crash.*
# The plain closing line: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' /tmp/weltevik-tests.txt |
  awk '{print ($1-$2-$3) " passed, " ($2+$3) " failed"}'
exit $status
