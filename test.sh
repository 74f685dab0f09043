#!/usr/bin/env bash
# Restores and builds the solution, then runs every test assembly under Mono with xunit's console
# runner. WinForms needs a display: set DISPLAY to a running X server (e.g. Xvfb :99) first.
# Run as root: the vendor server stand-in (stubs/VendorServer) listens on port 80 for the tests,
# with the program's host names mapped to this machine by its hosts.sh, and an FTP server on port 21.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build NortaNia.slnx -nologo -v q
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export MONO_IOMAP=all
bash stubs/VendorServer/hosts.sh
mono stubs/VendorServer/bin/Debug/net48/VendorServer.exe &
server=$!
# The user's FTP server of the simulation window's upload (Form9's FTP address), Debian's
# pyftpdlib on port 21, sharing the vendor stand-in's www.
/usr/bin/python3 -m pyftpdlib -p 21 -w -d stubs/VendorServer/www -u pellania -P pellania 2>/dev/null &
ftp=$!
trap 'kill $server $ftp 2>/dev/null || true' EXIT
failed=0
reruns=0
out=$(mktemp)
# One run of test class $1 of $dll, output to $2. The runner's own summary line decides. A runner
# still there 20 s after it (a thread of the program), with no summary after 300 s, or that has
# printed Mono's native crash report (its dumper can hang) is ended.
run_class() {
    mono "$runner" "$dll" -noshadow -noappdomain -class "$1" > "$2" 2>&1 &
    pid=$!
    for i in $(seq 1 300); do
        kill -0 $pid 2>/dev/null || break
        if grep -q "Total:" "$2"; then
            for j in $(seq 1 20); do kill -0 $pid 2>/dev/null || break; sleep 1; done
            break
        fi
        grep -q "Native Crash Reporting" "$2" && break
        sleep 1
    done
    kill -9 $pid 2>/dev/null || true
    wait $pid || true
}
# The program keeps its state in modules and default form instances: each test class runs in a
# process of its own. -noappdomain: Mono's runner could stall unloading the test domain after the
# last test (its timer thread aborted), before the summary. A runner that ends without a summary
# and with no failed test (a crash of Mono's GDI+, a stall) is run once more; a second time counts
# as failed.
for dll in */tests/bin/Debug/net48/*.Tests.dll; do
    ns=$(basename "$dll" .Tests.dll)Tests
    for c in $(grep -ho "^Public Class [A-Za-z0-9_]*Tests" "${dll%%/bin/*}"/*.vb | awk '{print $3}'); do
        log=$(mktemp)
        run_class "$ns.$c" "$log"
        if ! grep -q -e "Total:" -e "\[FAIL\]" "$log"; then
            cat "$log"
            echo "   $ns.$c: runner ended without a summary, run once more"
            reruns=$((reruns + 1))
            run_class "$ns.$c" "$log"
        fi
        grep -q "Total:" "$log" || echo "   $ns.$c  Total: 1, Errors: 1, Failed: 0 (no summary, runner ended)" >> "$log"
        cat "$log" | tee -a "$out"
        grep -q "Total: [0-9]*, Errors: 0, Failed: 0" "$log" || failed=1
        rm -f "$log"
    done
done
awk -F'[:,] *' -v r=$reruns '/Total:/ {t += $2; f += $4 + $6} END {print t - f " passed, " f " failed, " r " classes run again"}' "$out"
rm -f "$out"
exit $failed
