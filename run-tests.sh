#!/bin/bash
# Builds every part and runs the tests under Mono inside a virtual display.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build CyneTia.sln -nologo -v:q
# The runner is copied beside the tests, so the program folder (Application.StartupPath) holds the files the program ships.
cp "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"/xunit.runner.console/2.9.3/tools/net48/* tests/bin/Debug/
out=$(mktemp)
export MONO_IOMAP=all
xvfb-run -a mono tests/bin/Debug/xunit.console.exe tests/bin/Debug/Tests.dll -noshadow -parallel none "$@" 2>&1 | tee "$out" | grep -v '^  at '
summary=$(grep -E 'Total: [0-9]+' "$out" | tail -1)
total=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<<"$summary"); failed=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<<"$summary")
errors=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<<"$summary")
[ -n "$total" ] || { echo "no test summary"; exit 1; }
echo "$((total - failed - errors)) passed, $((failed + errors)) failed"
[ "$failed" = 0 ] && [ "$errors" = 0 ]
