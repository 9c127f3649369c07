#!/bin/bash
# Builds every part in the solution and runs the tests under Mono (inside xvfb-run, since some tests create forms).
set -o pipefail
cd "$(dirname "$0")/.."
dotnet build Programm.sln -v q -nologo -clp:ErrorsOnly || exit 1
RUNNER=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe
export MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled LANG=de_DE.UTF-8  # the program parses German dates and numbers; Xvfb has no input method
xvfb-run -a mono "$RUNNER" tests/bin/Debug/net48/Tests.dll -nologo -noshadow -parallel none | tee /tmp/xunit.out
rc=$?
line=$(grep -E "Total: [0-9]+" /tmp/xunit.out | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $rc
