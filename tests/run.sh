#!/usr/bin/env bash
# Builds the program and its tests, runs every test under Mono and closes with "N passed, N failed".
# Uses the display in DISPLAY, or starts Xvfb when none is set.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/Tests.vbproj -nologo -v q
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :98 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  trap "kill $!" EXIT
  export DISPLAY=:98
  sleep 2
fi
# The program's settings (GetSetting/SaveSetting) go under a HOME of the tests' own.
export HOME=$(mktemp -d)
set +e
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Debug/net48/Tests.dll -parallel none | tee "$HOME/out.txt"
rc=${PIPESTATUS[0]}
set -e
summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$HOME/out.txt" || echo 'Total: 0, Errors: 1, Failed: 0, Skipped: 0')
read -r total errors failed skipped <<<"$(echo "$summary" | tr -dc '0-9 ' | tr -s ' ')"
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed"
[ "$rc" -eq 0 ] && [ "$((errors + failed))" -eq 0 ]
