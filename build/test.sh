#!/usr/bin/env bash
# The README's test command: builds the whole suite (Suite.slnx) and runs every test project under Mono and Xvfb, as the
# start scripts run the programs: with a user's culture (LANG=en_US.UTF-8: money in $, dates as 12/15/2026) and a window
# manager on the display (build/desktop.sh), which the test hosts the tests start share.
# Ends with one line "N passed, N failed"; exits non-zero when the build or any test fails.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all LANG=en_US.UTF-8
desktop="$PWD/build/desktop.sh"
passed=0; failed=0; status=0
dotnet build Suite.slnx -c Release -v q -clp:ErrorsOnly -nologo || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe 2>/dev/null | head -1)
for dll in tests/*/bin/Release/*.Tests.dll; do
  [ -e "$dll" ] || continue
  out=$(cd "$(dirname "$dll")" && timeout 3000 "$desktop" mono "$runner" "$(basename "$dll")" -nologo -noshadow -parallel none 2>&1)
  rc=$?
  echo "$out"
  total=$(echo "$out" | sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' | tail -1)
  if [ -z "$total" ]; then failed=$((failed + 1)); status=1; continue; fi
  set -- $total
  passed=$((passed + $1 - $3 - $4)); failed=$((failed + $3 + $2))
  [ $rc -eq 0 ] && [ $(( $2 + $3 )) -eq 0 ] || status=1
done
echo "$passed passed, $failed failed"
exit $status
