#!/usr/bin/env bash
# Builds the program and the tests, then runs each test class in a process of its own under Mono
# and Xvfb: the program keeps its state in module globals and default form instances, so each
# class starts from the program's own start sequence, as a user does.
set -uo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
proj="$root/tests/EVVINIADoctor.Tests"
export MONO_IOMAP=all
dotnet build "$proj" -nologo -v q || exit 1
passed=0; failed=0
for f in "$proj"/*Tests.vb; do
  class=$(basename "$f" .vb)
  out=$(timeout 600 xvfb-run -a dotnet test "$proj" --no-build --filter "FullyQualifiedName~EVVINIADoctor.Tests.$class." 2>&1)
  summary=$(echo "$out" | grep -E "^(Passed|Failed)!" | tail -1)
  p=$(echo "$summary" | sed -n 's/.*Passed: *\([0-9]*\).*/\1/p'); n=$(echo "$summary" | sed -n 's/.*Failed: *\([0-9]*\).*/\1/p')
  if [ -z "$summary" ]; then echo "$out" | tail -20; n=1; p=0; fi
  [ "${n:-0}" = 0 ] || echo "$out" | grep -E "^\s+Failed |Error Message" -A6
  echo "$class: ${p:-0} passed, ${n:-0} failed"
  passed=$((passed + ${p:-0})); failed=$((failed + ${n:-0}))
done
echo "$passed passed, $failed failed"
[ "$failed" = 0 ]
