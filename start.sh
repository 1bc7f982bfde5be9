#!/usr/bin/env bash
# Builds if needed, starts the stand-ins and then VelleDex under Mono (under Xvfb where there is no display).
set -euo pipefail
cd "$(dirname "$0")"
[ -f 005_VelleDex/src/bin/Debug/net48/VelleDex.exe ] || dotnet build VelleDex.sln -nologo -v q
source stubs/standins.sh
trap standins_stop EXIT
standins_start "$RUN/db"
cd "$RUN"
if [ -n "${DISPLAY:-}" ]; then
    mono "$ROOT/005_VelleDex/src/bin/Debug/net48/VelleDex.exe"
else
    xvfb-run -a -s "-screen 0 1400x1000x24" mono "$ROOT/005_VelleDex/src/bin/Debug/net48/VelleDex.exe"
fi
