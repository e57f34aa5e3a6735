#!/usr/bin/env bash
# Installs what is missing, builds everything and runs the tests under Mono and Xvfb.
# Last line: "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
. ./setup.sh
dotnet build PrineRa.slnx -nologo -v q 2>&1 | grep -E "error|Error|Warn\(s\)" | grep -v " 0 Error" ; [ "${PIPESTATUS[0]}" -eq 0 ] || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
out=$(mktemp)
( cd tests/PrineRa.Tests/bin/Debug/net48 && xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" PrineRa.Tests.dll -noshadow ) 2>&1 | tee "$out"
line=$(grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" "$out" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$line"); errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$line")
failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$line"); skipped=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<<"$line")
[ -n "$line" ] || { total=0; errors=1; failed=0; skipped=0; }
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
[ $((failed + errors)) -eq 0 ] && [ "$total" -gt 0 ]
