#!/usr/bin/env bash
# A stand-in for SQL Server: stops the TDS server and the PostgreSQL cluster started by start.sh.
pgdir="${1:-${EVLETO_PG_DIR:-/tmp/evleto-pg}}"
if [ -f "$pgdir/tds.pid" ]; then
  pid="$(cat "$pgdir/tds.pid")"
  kill -KILL "$pid" 2>/dev/null   # SIGTERM would hand over (serve the open connections out, for start.sh)
  rm -f "$pgdir/tds.pid" "$pgdir/tds.stamp"
fi
if [ -f "$pgdir/data/PG_VERSION" ]; then
  if [ "$(id -u)" = 0 ]; then
    runuser -u postgres -- /usr/lib/postgresql/15/bin/pg_ctl -D "$pgdir/data" -m fast stop >/dev/null 2>&1
  else
    /usr/lib/postgresql/15/bin/pg_ctl -D "$pgdir/data" -m fast stop >/dev/null 2>&1
  fi
fi
exit 0
