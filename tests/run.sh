#!/bin/bash
# Builds everything and runs the tests under Mono and Xvfb against a fresh PostgreSQL database;
# ends with the line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
bash stubs/Database/postgres.sh
dotnet build GarlaRen.slnx -v q -nologo
RUNNER=$(find ~/.nuget/packages/xunit.runner.console/2.9.3 -name xunit.console.exe | grep net472 | head -1)
set +e
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" tests/bin/Debug/net48/GarlaRen.Tests.dll -noshadow -noappdomain -parallel none "$@" | tee /tmp/garlaren-tests.log
STATUS=${PIPESTATUS[0]}
SUMMARY=$(grep -E "Total: [0-9]+" /tmp/garlaren-tests.log | tail -1)
count() { echo "$SUMMARY" | grep -oE "$1: [0-9]+" | grep -oE "[0-9]+" || echo 0; }
TOTAL=$(count Total); FAILED=$(count Failed); ERRORS=$(count Errors); SKIPPED=$(count Skipped)
echo "$((TOTAL - FAILED - SKIPPED)) passed, $((FAILED + ERRORS)) failed"
exit $STATUS
