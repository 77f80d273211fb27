#!/usr/bin/env bash
# Builds the program, the stand-in scale and the tests, then runs every test under Mono on a
# display (a new Xvfb one unless DISPLAY is set), with a fresh HOME for settings and backups.
# Its last line is "N passed, N failed"; it fails when a test fails.
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/QuaveLor.Tests.vbproj -nologo -v quiet
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
home=$(mktemp -d)
log="$home/xunit.log"
run=(env HOME="$home" MONO_IOMAP=all mono --debug "$runner" tests/bin/Debug/net48/QuaveLor.Tests.dll -noappdomain -parallel none)
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a -s "-screen 0 1280x1024x24" "${run[@]}"); fi
"${run[@]}" 2>&1 | tee "$log" || true
summary=$(grep 'Total:' "$log" | tail -1 || true)
count() { echo "$summary" | sed -n "s/.*$1: \([0-9]*\).*/\1/p"; }
total=$(count Total); failed=$(count Failed); skipped=$(count Skipped); errors=$(count Errors)
passed=$(( ${total:-0} - ${failed:-0} - ${skipped:-0} ))
failed=$(( ${failed:-0} + ${errors:-1} ))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
