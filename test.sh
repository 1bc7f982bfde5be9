#!/usr/bin/env bash
# Builds every part and runs the tests under Mono against the stand-ins (README: "Build and test").
set -euo pipefail
cd "$(dirname "$0")"
dotnet build VelleDex.sln -nologo -v q
source stubs/standins.sh
trap standins_stop EXIT
rm -rf "$RUN/testdb"
standins_start "$RUN/testdb"
XUNIT=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)/xunit.console.exe
status=0
out="$RUN/test-output.txt"
: > "$out"
for t in 004_RenleTro/RenleTroTests/bin/Debug/net48/RenleTroTests.dll \
         005_VelleDex/VelleDexTests/bin/Debug/net48/VelleDexTests.dll; do
    [ -f "$t" ] || continue
    (cd "$RUN" && xvfb-run -a mono "$XUNIT" "$ROOT/$t" -parallel none) 2>&1 | tee -a "$out" || status=1
done
grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" "$out" | tr -c '0-9\n' ' ' |
    awk '{p += $1 - $2 - $3 - $4; f += $2 + $3; s += $4} END {printf "%d passed, %d failed, %d skipped\n", p, f, s}'
exit $status
