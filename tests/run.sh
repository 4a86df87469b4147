#!/bin/bash
# Builds the program and its tests, then runs every test under Mono with a virtual display.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/LinkDr20.Tests.vbproj -nologo -v q
export MONO_IOMAP=all
log=$(mktemp)
set +e
xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe \
  tests/bin/Debug/net48/LinkDr20.Tests.dll -parallel none | tee "$log"
rc=${PIPESTATUS[0]}
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$log" |
  awk '{t+=$1; e+=$2; f+=$3; s+=$4} END {printf "tests: %d passed, %d failed, %d skipped\n", t-e-f-s, e+f, s}'
exit $rc
