#!/usr/bin/env bash
# Builds the program and its tests, prepares the test databases, and runs the tests under Mono
# on an X display. Ends with the line "N passed, N failed"; exits non-zero if any test fails.
set -eo pipefail
cd "$(dirname "$0")/.."
db=${TEST_DB:-supplyoffice_test}
bash setup-db.sh "$db" "${db}_online"
dotnet build tests/SupplyOffice_IS.Tests/SupplyOffice_IS.Tests.vbproj 2>&1 | tail -3
sed -i "s/=supplyoffice_test;/=$db;/; s/=supplyoffice_test_online;/=${db}_online;/" tests/SupplyOffice_IS.Tests/bin/Debug/net48/SupplyOffice_IS.Tests.dll.config
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:98
    pgrep -f "Xvfb :98" >/dev/null || (Xvfb :98 -screen 0 1366x768x24 >/dev/null 2>&1 &)
    sleep 1
fi
# Mono's file dialog opens in ~/Desktop and stops on an error message where it is missing.
mkdir -p "$HOME/Desktop"
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
runner="$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/SupplyOffice_IS.Tests/bin/Debug/net48
MONO_IOMAP=all mono "$runner" SupplyOffice_IS.Tests.dll -noshadow -verbose "$@" > "/tmp/$db.log" 2>&1 &
runner_pid=$!
# Mono's finalizers can crash or hang the runner after the last test (in libgdiplus); the
# results are already printed by then, so the runner gets 30 s to exit after it says Finished.
for i in $(seq 1 3600); do
    kill -0 $runner_pid 2>/dev/null || break
    if grep -q "^  Finished:" "/tmp/$db.log"; then
        for j in $(seq 1 30); do kill -0 $runner_pid 2>/dev/null || break; sleep 1; done
        break
    fi
    sleep 1
done
kill -9 $runner_pid 2>/dev/null || true
grep -v "\[STARTING\]\|\[FINISHED\]" "/tmp/$db.log" | grep -v "^\s*at \|^\s*0x\|Finalization of domain\|GDI+ status" || true
# Counted from the per-test lines, which the runner prints as each test ends.
total=$(grep -c "\[FINISHED\]" "/tmp/$db.log" || true)
failed=$(grep -c "\[FAIL\]" "/tmp/$db.log" || true)
echo "$((total - failed)) passed, $failed failed"
[ "$failed" = 0 ] && [ "$total" -gt 0 ]
