#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, runs the tests under Mono in a virtual display
# and prints "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/NeoPlanner.Tests/NeoPlanner.Tests.vbproj -c Release -nologo -v q || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
out=tests/NeoPlanner.Tests/bin/Release/net48
# A window manager, as on a desktop: it makes the window that is shown the active one. The desktop
# shortcuts the tests make go to a home folder of their own.
HOME=$(mktemp -d) xvfb-run -a bash -c 'matchbox-window-manager -use_titlebar no & sleep 1; exec mono "$0" "$@"' \
    "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    "$out/NeoPlanner.Tests.dll" -noshadow -xml "$out/results.xml" "$@"
code=$?
[ -f "$out/results.xml" ] || { echo "0 passed, 1 failed"; exit 1; }
passed=$(grep -o ' passed="[0-9]*"' "$out/results.xml" | head -1 | grep -o '[0-9]*')
failed=$(grep -o ' failed="[0-9]*"' "$out/results.xml" | head -1 | grep -o '[0-9]*')
echo "${passed:-0} passed, ${failed:-0} failed"
exit $code
