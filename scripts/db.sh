#!/usr/bin/env bash
# Starts PostgreSQL 15 for DranoRix (data $DRX_RUN/pg, 127.0.0.1:55432, socket dir $DRX_RUN, trust auth)
# and creates the database mtmain34 from src/Database/*.sql (in name order) when it is missing.
# Usage: db.sh [--reset]   (--reset: create mtmain34 afresh) | db.sh stop
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export DRX_RUN=${DRX_RUN:-/tmp/dranorix}
BIN=/usr/lib/postgresql/15/bin
PGDATA=$DRX_RUN/pg
DB=mtmain34

# initdb and pg_ctl run as the OS user postgres.
as_pg() { if [ "$(id -un)" = postgres ]; then "$@"; else runuser -u postgres -- "$@"; fi; }
sql() { PGOPTIONS="-c client_min_messages=warning" psql -X -q -h "$DRX_RUN" -p 55432 -U postgres -v ON_ERROR_STOP=1 "$@"; }

if [ "${1:-}" = stop ]; then
  [ -f "$PGDATA/postmaster.pid" ] && as_pg "$BIN/pg_ctl" -D "$PGDATA" -m fast -w stop >/dev/null
  exit 0
fi

mkdir -p "$DRX_RUN"
chmod a+rwx "$DRX_RUN"   # postgres writes its socket here
if [ ! -f "$PGDATA/PG_VERSION" ]; then
  mkdir -p "$PGDATA"
  [ "$(id -u)" = 0 ] && chown postgres: "$PGDATA"
  as_pg "$BIN/initdb" -D "$PGDATA" -U postgres -A trust -E UTF8 --locale=C >"$DRX_RUN/initdb.log"
  printf "port = 55432\nlisten_addresses = '127.0.0.1'\nunix_socket_directories = '%s'\n" "$DRX_RUN" >>"$PGDATA/postgresql.conf"
fi
if ! as_pg "$BIN/pg_ctl" -D "$PGDATA" status >/dev/null; then
  as_pg "$BIN/pg_ctl" -D "$PGDATA" -l "$DRX_RUN/pg.log" -w start >/dev/null
fi

if [ "${1:-}" = --reset ] || [ -z "$(sql -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = '$DB'")" ]; then
  sql -d postgres -c "DROP DATABASE IF EXISTS $DB WITH (FORCE)" -c "CREATE DATABASE $DB"
  for f in "$ROOT"/src/Database/*.sql; do
    sql -d "$DB" -f "$f"
  done
fi
