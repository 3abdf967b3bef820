#!/usr/bin/env bash
# Builds DranoRix, starts its services (PostgreSQL, the SQL Server and sign-in stand-ins) and runs
# the program under Mono on $DISPLAY (or on a new Xvfb display :1 when none is set).
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export DRX_RUN=${DRX_RUN:-/tmp/dranorix} MONO_IOMAP=all
dotnet build -nologo -v q "$ROOT/src/DranoRix.vbproj"
bash "$ROOT/scripts/services.sh" start
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :1 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  export DISPLAY=:1; sleep 1
fi
cd "$ROOT/src/bin/Debug/net48"
exec mono DranoRix.exe
