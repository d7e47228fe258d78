#!/bin/bash
# Builds both programs, their stand-ins and their tests (Release), then runs every test project
# with the xunit console runner under mono. Needs a display: run it under xvfb-run -a, or with
# DISPLAY set.
set -e
cd "$(dirname "$(readlink -f "$0")")"
for project in */tests/*.Tests.vbproj; do
    dotnet build -c Release -v q -nologo "$project"
done
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472"
export MONO_IOMAP=all
status=0
# The runner is started from each test folder, which is the program's folder as the tests see it.
for tests in */tests/bin/Release/net48/*.Tests.exe; do
    cp "$runner"/* "$(dirname "$tests")"
    mono "$(dirname "$tests")/xunit.console.exe" "$tests" -noshadow -noappdomain || status=1
done
exit $status
