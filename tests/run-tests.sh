#!/usr/bin/env bash
# Runs the VB tests one part (folder of tests/PosteWin.Tests) at a time, each in its own test host: the program
# keeps one project (General) and its default form instances per process, as it does when it runs.
# Extra arguments go to `dotnet test` (e.g. --no-build). Ends with the line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
proj=tests/PosteWin.Tests/PosteWin.Tests.vbproj
passed=0; failed=0; rc=0
for dir in tests/PosteWin.Tests/*/; do
  classes=$(grep -lE '<(Fact|Theory)' "$dir"*.vb 2>/dev/null | xargs -r grep -hoE '^\s*(Partial )?Public Class \w+' | awk '{print $NF}' | sort -u)
  [ -n "$classes" ] || continue
  filter=$(for c in $classes; do printf 'FullyQualifiedName~.%s.|' "$c"; done); filter=${filter%|}
  log=$(mktemp)
  echo "== $(basename "$dir")"
  for try in 1 2; do
    timeout 1200 xvfb-run -a dotnet test "$proj" --no-restore --filter "$filter" --blame-hang-timeout 5m "$@" 2>&1 | tee "$log" | grep -vE ' warning |^\s*$'
    status=${PIPESTATUS[0]}
    # Mono's test host now and then dies under WinForms with no test failing: such a run (only) is run once more.
    grep -q 'Test Run Aborted' "$log" && [ $try -eq 1 ] && { echo "(test host crashed: running $(basename "$dir") once more)"; continue; }
    break
  done
  [ "$status" -eq 0 ] || rc=1
  p=$(grep -oE 'Passed: +[0-9]+' "$log" | tail -1 | grep -oE '[0-9]+'); f=$(grep -oE 'Failed: +[0-9]+' "$log" | tail -1 | grep -oE '[0-9]+')
  passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
  rm -f "$log"
done
echo "$passed passed, $failed failed"
exit $rc
