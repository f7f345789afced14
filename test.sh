#!/usr/bin/env bash
# Builds the solution, then runs every test assembly under tests/ with xunit's console runner
# under Mono, and prints one closing line "tests: N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
./build.sh || exit 1
runner="$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)/xunit.console.exe"
export MONO_IOMAP=all
total=0; failed=0; status=0
for dll in tests/*/bin/Debug/*.Tests.dll; do
  out=$(timeout 900 mono "$runner" "$dll" -noshadow -parallel none 2>&1); rc=$?
  echo "$out"
  line=$(echo "$out" | grep -E "Total: [0-9]+" | tail -1)
  if [ -z "$line" ]; then echo "!! $dll did not run"; status=1; continue; fi
  t=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
  e=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
  f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  s=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
  total=$((total + t - s)); failed=$((failed + f + e))
  [ $rc -ne 0 ] && status=1
done
deploy/db.sh stop >/dev/null 2>&1 || true
echo "tests: $((total - failed)) passed, $failed failed"
[ $failed -eq 0 ] && [ $total -gt 0 ] || status=1
exit $status
