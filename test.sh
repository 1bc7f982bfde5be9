#!/usr/bin/env bash
# Builds every part and runs the tests under Mono against the stand-ins (README: "Build and test").
set -euo pipefail
cd "$(dirname "$0")"
dotnet build VelleDex.sln -nologo -v q
source stubs/standins.sh
trap standins_stop EXIT
rm -rf "$RUN/testdb" "$RUN/testhome"
standins_start "$RUN/testdb"
XUNIT_DIR=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472)
status=0
out="$RUN/test-output.txt"
: > "$out"
for t in 004_RenleTro/RenleTroTests/bin/Debug/net48/RenleTroTests.dll \
         005_VelleDex/VelleDexTests/bin/Debug/net48/VelleDexTests.dll; do
    [ -f "$t" ] || continue
    # Mono's settings provider reads the entry assembly's config, so the runner is run in the tests' own
    # AppDomain (-noappdomain) from a copy whose config is the test assembly's (VelleDex's App.config).
    rm -rf "$RUN/xunit" && cp -r "$XUNIT_DIR" "$RUN/xunit"
    [ -f "$t.config" ] && cp "$t.config" "$RUN/xunit/xunit.console.exe.config"
    (cd "$RUN" && HOME="$RUN/testhome" xvfb-run -a mono "$RUN/xunit/xunit.console.exe" "$ROOT/$t" -noappdomain -parallel none) 2>&1 | tee -a "$out" || status=1
done
grep -oE "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+" "$out" | tr -c '0-9\n' ' ' |
    awk '{p += $1 - $2 - $3 - $4; f += $2 + $3; s += $4} END {printf "%d passed, %d failed, %d skipped\n", p, f, s}'
exit $status
