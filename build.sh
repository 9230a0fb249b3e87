#!/usr/bin/env bash
# Builds every project of Fundraising.sln and runs all tests under Mono.
# The tests open forms, so they need a display: run it as `xvfb-run -a bash build.sh`.
set -uo pipefail
cd "$(dirname "$0")"
dotnet build Fundraising.sln -nologo -clp:ErrorsOnly || exit 1
passed=0 failed=0 status=0
for dll in tests/*/bin/Debug/net48/*.Tests.dll; do
  runner=$PWD/$(dirname "$dll")/xunit.console.exe
  [[ -f $runner ]] || runner=$(ls "$HOME"/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
  out=$(cd "$(dirname "$dll")" && MONO_IOMAP=all mono "$runner" "$(basename "$dll")" -noappdomain -parallel none 2>&1) || status=1
  echo "$out"
  read -r t f < <(echo "$out" | sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \3/p' | tail -1)
  passed=$((passed + ${t:-0} - ${f:-0})); failed=$((failed + ${f:-0}))
done
echo "$passed passed, $failed failed"
exit $status
