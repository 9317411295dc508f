#!/bin/bash
# Builds the program and its tests, then runs the tests under Mono on a virtual X display.
set -e
set -o pipefail
cd "$(dirname "$0")"
dotnet build tests/FNFUtility.Tests.vbproj -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/bin/Debug/FNFUtility.Tests.dll -noshadow -parallel none "$@" | tee /tmp/xunit.log || rc=$?
# The runner's summary as a plain closing line.
awk '/Total: [0-9]+/ { gsub(",", ""); for (i = 1; i <= NF; i++) { if ($i == "Total:") t = $(i + 1); if ($i == "Failed:") f = $(i + 1); if ($i == "Errors:") e = $(i + 1) } }
     END { printf "%d passed, %d failed\n", t - f - e, f + e }' /tmp/xunit.log
exit ${rc:-0}
