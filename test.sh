#!/usr/bin/env bash
# Builds the program and its tests, and runs the tests under Xvfb with a registry of their own.
set -e
cd "$(dirname "$0")"
. ./deps.sh mono-devel xvfb xauth xdotool
dotnet build tests/StopWatch.Tests/StopWatch.Tests.vbproj -nologo -v q
export HOME=$(mktemp -d)
set +e
xvfb-run -a mono tests/StopWatch.Tests/bin/Debug/net48/StopWatch.Tests.exe -parallelMode none -noColor | tee "$HOME/results.txt"
rc=${PIPESTATUS[0]}
# xunit closes with "Total: N, Errors: N, Failed: N, Skipped: N".
read -r total errors failed < <(sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' "$HOME/results.txt" | tail -1)
echo "$((total - errors - failed)) passed, $((errors + failed)) failed"
exit $rc
