#!/usr/bin/env bash
# Builds every part and runs the tests under Mono (the README's build-and-test command).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build Salary.sln -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
out=$(mktemp)
run_tests() {
  status=0
  MONO_IOMAP=all timeout 1800 xvfb-run -a mono "$runner" tests/Salary.Tests/bin/Debug/Salary.Tests.dll -parallel none | tee "$out" || status=$?
}
run_tests
# Now and then Mono cannot open the new Xvfb display at all, though other X clients can: every window test fails at
# once. Such a run is made once more.
if grep -q "Could not open display" "$out"; then echo "The display could not be opened; the tests run once more."; run_tests; fi
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' "$out" |
  { read -r t e f s && echo "$((t - e - f - s)) passed, $((e + f)) failed, $s skipped"; }
rm -f "$out"
exit $status
