#!/usr/bin/env bash
# Builds everything and runs the tests against a fresh test database (ZalvaviaTest), starting
# PostgreSQL and the SQL Server stand-in first.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/services.sh
ZALVAVIA_TEST_DB=ZalvaviaTest
export ZALVAVIA_TEST_DB
dotnet build tests/Zalvavia.Tests -v q -nologo
pgq "DROP DATABASE IF EXISTS \"$ZALVAVIA_TEST_DB\" WITH (FORCE)"
"$SQLSERVER" --script src/Database.sql --database "$ZALVAVIA_TEST_DB"
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
set +e
MONO_IOMAP=all xvfb-run -a mono "$runner" tests/Zalvavia.Tests/bin/Debug/Zalvavia.Tests.exe -parallel none -noshadow | tee /tmp/zalvavia-tests.log
rc=${PIPESTATUS[0]}
set -e
line=$(grep -E "Total: [0-9]+" /tmp/zalvavia-tests.log | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
exit $rc
