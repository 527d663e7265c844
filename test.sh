#!/bin/bash
# Builds the program, the stand-ins and the tests, loads the database and runs the tests under Xvfb.
set -e -o pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash db/start.sh
dotnet build WELTEVIK.sln -c Release -v q -nologo
xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Release/net48/WELTEVIK.Tests.dll -parallel none -noshadow | tee /tmp/weltevik-tests.txt
# The plain closing line: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' /tmp/weltevik-tests.txt |
  awk '{print ($1-$2-$3) " passed, " ($2+$3) " failed"}'
