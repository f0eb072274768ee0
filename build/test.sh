#!/usr/bin/env bash
# The README's test command: builds the whole suite (Suite.slnx) and runs every test project under Mono and Xvfb, as the
# start scripts run the programs: with a user's culture (LANG=en_US.UTF-8: money in $, dates as 12/15/2026) and a window
# manager on the display (build/desktop.sh), which the test hosts the tests start share.
# The projects named in $streamed (whose test classes use no fixed port or file of their own) run their classes in
# parallel streams, two a CPU (at most 4: the hosts mostly wait), each stream on its own display taking the next class from a queue, most tests first.
# Prints each project's time; ends with one line "N passed, N failed"; exits non-zero when the build or any test fails.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all LANG=en_US.UTF-8
desktop="$PWD/build/desktop.sh"
runner="$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" # restored by the build below, so not looked up before it
if [ "${1:-}" = --stream ]; then # one stream (on its display): runs the queue's classes one at a time
  cd "$(dirname "$2")"
  while class=$(flock "$3.lock" sh -c 'head -1 "$0"; sed -i 1d "$0"' "$3") && [ -n "$class" ]; do
    mono "$runner" "$(basename "$2")" -nologo -noshadow -parallel none -noappdomain -class "$class" 2>&1
  done
  exit 0
fi
streamed="SOLTEREL.Tests"
# Directory.Tests, Conversion.Tests and the streamed classes run in the runner's own domain: Mono can deadlock unloading a
# test domain while a thread of it (the program's window thread, a timer's) is still running (seen: "Finished", then a hang;
# Conversion.Tests, whose forms run in the runner, once hung there until the timeout below).
own_domain="Directory.Tests Conversion.Tests"
streams=$(( $(nproc) * 2 )); [ "$streams" -gt 4 ] && streams=4
passed=0; failed=0; status=0
dotnet build Suite.slnx -c Release -v q -clp:ErrorsOnly -nologo || { echo "0 passed, 1 failed"; exit 1; }
for dll in tests/*/bin/Release/*.Tests.dll; do
  [ -e "$dll" ] || continue
  name=$(basename "$dll" .dll); started=$(date +%s)
  if [[ " $streamed " == *" $name "* ]]; then
    # The test classes (type names ending in Tests), by their count of methods (the next type's first method less theirs).
    queue=$(mktemp); monodis --typedef "$dll" | sed -n 's/^[0-9]*: \([^ ]*\) (flist=[0-9]*, mlist=\([0-9]*\),.*/\1 \2/p' |
      awk 'NR > 1 && p ~ /Tests[0-9]*$/ { print $2 - m, p } { p = $1; m = $2 }' | sort -rn | cut -d' ' -f2 >"$queue"
    classes=$(wc -l <"$queue"); [ "$classes" -gt 0 ] || classes=1 # none found: counted as one failure
    out=$(for i in $(seq "$streams"); do
        timeout 3000 "$desktop" bash build/test.sh --stream "$dll" "$queue" >"$queue.out$i" 2>&1 &
        sleep 3 # xvfb-run -a takes the first free display: one start at a time
      done; wait; cat "$queue".out*)
    rm -f "$queue" "$queue".*
  else
    # The runner's own exit code, when not 0, is printed after its output (a non-zero exit of the project's run without it
    # is the display's: desktop.sh, xvfb-run).
    out=$(cd "$(dirname "$dll")" && timeout 3000 "$desktop" sh -c 'mono "$@"; rc=$?; [ $rc -eq 0 ] || echo "(the runner exited $rc)"; exit $rc' sh \
      "$runner" "$(basename "$dll")" -nologo -noshadow -parallel none $([[ " $own_domain " == *" $name "* ]] && echo -noappdomain) 2>&1)
    rc=$?; classes=1
    # Repeated before the last line, which CI shows the end of.
    [ $rc -eq 0 ] || ended="${ended:-}== $name: exited $rc; its last lines:"$'\n'"$(echo "$out" | tail -40)"$'\n'
  fi
  echo "$out"
  echo "== $name: $(( $(date +%s) - started )) s"
  totals=$(echo "$out" | sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p')
  runs=$(echo "$totals" | grep -c .)
  # A run that gave no total (stopped, or ended before its summary) counts as one failure.
  [ "$runs" -lt "$classes" ] && { failed=$((failed + classes - runs)); status=1; }
  [ -n "$totals" ] || continue
  set -- $(echo "$totals" | awk '{ t += $1; e += $2; f += $3; s += $4 } END { print t, e, f, s }')
  passed=$((passed + $1 - $3 - $4)); failed=$((failed + $3 + $2))
  [ "${rc:-0}" -eq 0 ] && [ $(( $2 + $3 )) -eq 0 ] || status=1
  rc=0
done
printf %s "${ended:-}"
echo "$passed passed, $failed failed"
exit $status
