#!/bin/bash
# Builds the program, the stand-ins and the tests, loads the database and runs the tests under Xvfb.
set -e -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/start.sh
dotnet build WELTEVIK.sln -c Release -v q -nologo
run_tests() {
  timeout 1200 xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
    tests/bin/Release/net48/WELTEVIK.Tests.dll -parallel none -noshadow 2>&1 | tee /tmp/weltevik-tests.txt
}
# Mono's libgdiplus now and then aborts in its own finalizer (a double free in GdipDeleteStringFormat) before
# the runner can report; a run that ends without its summary is run once more.
status=0
run_tests || status=$?
if ! grep -q "=== TEST EXECUTION SUMMARY ===" /tmp/weltevik-tests.txt; then
  echo "The test runner ended without a summary (exit $status): running the tests once more."
  status=0
  run_tests || status=$?
fi
# The plain closing line: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' /tmp/weltevik-tests.txt |
  awk '{print ($1-$2-$3) " passed, " ($2+$3) " failed"}'
exit $status
