#!/bin/bash
# Builds both programs, their stand-ins and their tests (Release), then runs every test project
# with the xunit console runner under mono. Needs a display: run it under xvfb-run -a, or with
# DISPLAY set.
set -e
cd "$(dirname "$(readlink -f "$0")")"
for project in */tests/*.Tests.vbproj; do
    dotnet build -c Release -v q -nologo "$project"
done
runner=$(find "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472" -name xunit.console.exe)
export MONO_IOMAP=all
status=0
for tests in */tests/bin/Release/net48/*.Tests.exe; do
    mono "$runner" "$tests" -noshadow || status=1
done
exit $status
