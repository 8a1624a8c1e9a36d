#!/usr/bin/env bash
# Builds the tests and runs them with xunit's console runner under Mono, inside Xvfb, in the
# dd-MM-yyyy culture the programs insist on; prints "N passed, N failed" and fails on a failure.
set -uo pipefail
cd "$(dirname "$0")/VelvoZo.Tests"
dotnet build VelvoZo.Tests.vbproj -nologo -v q || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe)
LANG=hi_IN.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$runner" bin/VelvoZo.Tests.dll -noshadow -xml /tmp/velvozo-tests.xml "$@" | tee /tmp/velvozo-tests.log
total=$(grep -o 'total="[0-9]*"' /tmp/velvozo-tests.xml | head -1 | grep -o '[0-9]*')
failed=$(grep -o 'failed="[0-9]*"' /tmp/velvozo-tests.xml | head -1 | grep -o '[0-9]*')
errors=$(grep -o 'errors="[0-9]*"' /tmp/velvozo-tests.xml | head -1 | grep -o '[0-9]*')
skipped=$(grep -o 'skipped="[0-9]*"' /tmp/velvozo-tests.xml | head -1 | grep -o '[0-9]*')
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
[ "$((failed + errors))" = 0 ] && [ "$total" -gt 0 ]
