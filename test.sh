#!/usr/bin/env bash
# Restores and builds the solution, then runs every test assembly under Mono with xunit's console
# runner. WinForms needs a display: set DISPLAY to a running X server (e.g. Xvfb :99) first.
# Run as root: the vendor server stand-in (stubs/VendorServer) listens on port 80 for the tests,
# with the program's host names mapped to this machine by its hosts.sh.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build NortaNia.slnx -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
bash stubs/VendorServer/hosts.sh
mono stubs/VendorServer/bin/Debug/net48/VendorServer.exe &
server=$!
trap 'kill $server 2>/dev/null || true' EXIT
failed=0
for dll in */tests/bin/Debug/net48/*.Tests.dll; do
    mono "$runner" "$dll" -noshadow || failed=1
done
exit $failed
