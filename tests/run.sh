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
TOTAL=$(echo "$SUMMARY" | sed -E 's/.*Total: ([0-9]+).*/\1/')
FAILED=$(echo "$SUMMARY" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
ERRORS=$(echo "$SUMMARY" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
echo "$((TOTAL - FAILED)) passed, $((FAILED + ERRORS)) failed"
exit $STATUS
