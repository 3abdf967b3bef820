#!/usr/bin/env bash
# Starts (or stops) what DranoRix needs on this machine: PostgreSQL with the program's database,
# the SQL Server stand-in (stubs/SqlServer, 127.0.0.1:1433) and the sign-in service stand-in
# (stubs/PrivaNoService, 127.0.0.1:8731). Usage: services.sh start [--reset] | stop | status
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export DRX_RUN=${DRX_RUN:-/tmp/dranorix}
mkdir -p "$DRX_RUN"

up() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }

start_stub() { # name port
  local name=$1 port=$2
  if up "$port"; then return; fi
  dotnet build -nologo -v q "$ROOT/stubs/$name/$name.vbproj" >"$DRX_RUN/$name.build.log" 2>&1 ||
    { cat "$DRX_RUN/$name.build.log"; exit 1; }
  nohup dotnet "$ROOT/stubs/$name/bin/Debug/net10.0/$name.dll" >"$DRX_RUN/$name.log" 2>&1 &
  for _ in $(seq 1 60); do up "$port" && return; sleep 0.5; done
  echo "$name did not start:"; cat "$DRX_RUN/$name.log"; exit 1
}

# A reset drops the database under the stand-ins' open PostgreSQL connections: they start afresh.
stop_stubs() {
  for name in SqlServer PrivaNoService; do
    pkill -f "stubs/$name/bin/Debug/net10.0/$name.dll" || true
  done
  for _ in $(seq 1 20); do up 1433 || up 8731 || return 0; sleep 0.5; done
}

case "${1:-start}" in
  start)
    [ "${2:-}" = --reset ] && stop_stubs
    bash "$ROOT/scripts/db.sh" ${2:-}
    start_stub SqlServer 1433
    start_stub PrivaNoService 8731
    echo "services up (PostgreSQL 55432, SQL Server stand-in 1433, sign-in service 8731)";;
  stop)
    stop_stubs
    bash "$ROOT/scripts/db.sh" stop;;
  status)
    for p in 55432 1433 8731; do up $p && echo "$p up" || echo "$p down"; done;;
esac
