#!/usr/bin/env bash
# Restores and builds the solution, then runs every test assembly under Mono with xunit's console
# runner. WinForms needs a display: set DISPLAY to a running X server (e.g. Xvfb :99) first.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build NortaNia.slnx -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
failed=0
for dll in */tests/bin/Debug/net48/*.Tests.dll; do
    mono "$runner" "$dll" -noshadow || failed=1
done
exit $failed
