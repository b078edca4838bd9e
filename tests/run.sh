#!/bin/sh
# Builds both programs and the tests, lays out the device stand-in in a fresh home, runs the
# tests under Xvfb and Mono, and ends with the line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
dotnet build tests/XPMod.Tests/XPMod.Tests.vbproj -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^[^:]*: *//')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export HOME="$(mktemp -d)"
stubs/layout.sh
cd tests/XPMod.Tests/bin/Debug/net48
MONO_IOMAP=all xvfb-run -a -s "-screen 0 320x240x24" mono "$runner" XPMod.Tests.dll -parallel none -noshadow -nologo -xml "$HOME/results.xml" || true
line=$(sed 's/\xEF\xBB\xBF//g' "$HOME/results.xml" | grep -o '<assembly [^>]*>')
count() { n=$(echo "$line" | sed -n "s/.* $1=\"\([0-9]*\)\".*/\1/p"); echo "${n:-0}"; }
passed=$(count passed)
failed=$(( $(count failed) + $(count errors) ))
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && [ "$passed" -gt 0 ]
