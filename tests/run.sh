#!/usr/bin/env bash
# Installs what a fresh machine lacks, builds the program and its tests, and runs the tests
# under Xvfb with the CUPS PDF printer. The last line is "N passed, N failed".
set -u
cd "$(dirname "$0")/.."
. stubs/host.sh
dotnet build tests/ClassicVehicleLogGUI.Tests.vbproj -nologo -v q -clp:ErrorsOnly >/tmp/cvl-build.log 2>&1 || { tail -30 /tmp/cvl-build.log; echo "0 passed, 1 failed"; exit 1; }
cd tests/bin/Debug/net48
mono "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" ClassicVehicleLogGUI.Tests.dll -noshadow -parallel none | tee /tmp/cvl-tests.log
line=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' /tmp/cvl-tests.log | tail -1)
read -r total errors failed skipped <<<"$(echo "$line" | tr -dc '0-9 ' | xargs)"
failed=$(( ${failed:-0} + ${errors:-1} ))
echo "$(( ${total:-0} - failed - ${skipped:-0} )) passed, $failed failed"
[ "$failed" -eq 0 ]
