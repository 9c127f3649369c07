#!/bin/bash
# Builds every part in the solution and runs the tests under Mono (inside xvfb-run, since some tests create forms).
set -o pipefail
cd "$(dirname "$0")/.."
dotnet build Programm.sln -v q -nologo -clp:ErrorsOnly || exit 1
RUNNER=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe
# The tests run in an empty home folder: Mono keeps the file dialogs' last folder in ~/.mono/mwf_config, and where an
# earlier run's folder is gone the dialog answers Save with a message that the test harness, waiting in its own
# timer tick, can never close.
export HOME=$(mktemp -d)
# A run that hangs gets a SIGQUIT after 30 minutes, which prints every thread's stack, and is killed a minute later.
export MONO_IOMAP=all MONO_WINFORMS_XIM_STYLE=disabled LANG=de_DE.UTF-8  # the program parses German dates and numbers; Xvfb has no input method
xvfb-run -a timeout -k 60 -s QUIT 1800 mono "$RUNNER" tests/bin/Debug/net48/Tests.dll -nologo -noshadow -parallel none | tee /tmp/xunit.out
rc=$?
line=$(grep -E "Total: [0-9]+" /tmp/xunit.out | tail -1)
total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed"
exit $rc
