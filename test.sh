#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono in a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/belraVan.Tests.vbproj -c Release -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export LANG=en_IN.UTF-8 PATH="$PWD/stubs:$PATH" MONO_IOMAP=all
out=$(mktemp); status=0
xvfb-run -a mono "$runner" tests/bin/Release/net48/belraVan.Tests.dll -parallel none -noshadow "$@" | tee "$out" || status=$?
# xunit's summary as the plain closing line that CI reads: "Tests: N passed, N failed, N skipped"
awk '/ Total: [0-9]+/ { gsub(",", ""); print "Tests: " $3 - $5 - $7 - $9 " passed, " $5 + $7 " failed, " $9 + 0 " skipped" }' "$out"
rm -f "$out"
exit $status
