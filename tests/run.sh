#!/usr/bin/env bash
# Builds the knot guide and its tests, then runs the tests under Mono and Xvfb: once for each
# screen size that a test names in its Screen trait, with matchbox as the window manager, which
# shows each form over the whole screen as the handheld does. Ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build Tests.vbproj -nologo -v q || exit 1
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
passed=0 failed=0 status=0
for screen in 240x320 320x240 240x400 800x600; do
  results="bin/results-$screen.xml"
  rm -f "$results"
  xvfb-run -a -s "-screen 0 ${screen}x24" sh -c 'matchbox-window-manager -use_titlebar no 2>/dev/null & sleep 1
    exec timeout 600 mono "$0" bin/Debug/net48/Tests.dll -noshadow -parallel none -trait "Screen=$1" -xml "$2"' \
    "$runner" "$screen" "$results" || status=1
  [ -f "$results" ] || { echo "no results for screen $screen"; status=1; continue; }
  passed=$(( passed + $(grep -o -m1 'passed="[0-9]*"' "$results" | tr -dc 0-9) ))
  failed=$(( failed + $(grep -o -m1 'failed="[0-9]*"' "$results" | tr -dc 0-9) ))
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $status || exit 1
