#!/usr/bin/env bash
# Builds DranoRix, starts its services (PostgreSQL, the SQL Server and sign-in stand-ins) and runs
# the program under Mono on $DISPLAY (or, when none is set, on a new Xvfb display, the first free from :1).
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export DRX_RUN=${DRX_RUN:-/tmp/dranorix} MONO_IOMAP=all
dotnet build -nologo -v q "$ROOT/src/DranoRix.vbproj"
bash "$ROOT/scripts/services.sh" start
if [ -z "${DISPLAY:-}" ]; then
  n=1; while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
  Xvfb :$n -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=:$n; sleep 1; echo "DISPLAY=:$n"
fi
cd "$ROOT/src/bin/Debug/net48"
exec mono DranoRix.exe
