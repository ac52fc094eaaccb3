#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under a virtual display.
set -eo pipefail
cd "$(dirname "$0")"
./printer.sh
dotnet build tests/Zalvobex.Tests/Zalvobex.Tests.vbproj
xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/Zalvobex.Tests/bin/Debug/net48/Zalvobex.Tests.dll | tee /tmp/zalvobex-tests.log
# The summary again in the plain form: "N passed, N failed".
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' /tmp/zalvobex-tests.log |
  awk '{print "tests: " $1-$2-$3 " passed, " $2+$3 " failed"; exit ($2+$3 > 0)}'
