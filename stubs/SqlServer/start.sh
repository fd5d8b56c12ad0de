#!/usr/bin/env bash
# A stand-in for SQL Server: starts a PostgreSQL cluster of its own and the TDS server (SqlServerStandIn)
# that speaks to the program's SqlClient on 127.0.0.1:1433 (SQL Browser on UDP 1434). Idempotent.
# When the server's sources changed, it is rebuilt and the new server takes over the port: the old one
# stops taking connections and serves its open ones out, so runs in progress go on.
# Usage: bash start.sh [DATA_DIR]     (or source it to get NTLM_USER_FILE exported)
# Env: EVLETO_PG_DIR (default /tmp/evleto-pg), EVLETO_PG_PORT (5433), EVLETO_TDS_PORT (1433).
# The last line printed is "export NTLM_USER_FILE=..." (eval it, or source this script).
evleto_sql_start() {
  local here pgdir pgport tdsport pgbin out dll ntlm
  here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
  pgdir="${1:-${EVLETO_PG_DIR:-/tmp/evleto-pg}}"
  pgport="${EVLETO_PG_PORT:-5433}"
  tdsport="${EVLETO_TDS_PORT:-1433}"
  pgbin=/usr/lib/postgresql/15/bin
  out="$here/bin/Release/net10.0"
  dll="$out/SqlServerStandIn.dll"

  if [ ! -x "$pgbin/initdb" ] || ! dpkg -s gss-ntlmssp >/dev/null 2>&1; then
    echo "installing postgresql-15 and gss-ntlmssp..." >&2
    (apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq postgresql-15 gss-ntlmssp) >&2 || { echo "apt-get failed" >&2; return 1; }
  fi
  mkdir -p "$pgdir"

  # one start at a time: the build and the handover are not shared
  (
    flock -w 600 9
    if [ "$(id -u)" = 0 ]; then
      chown postgres:postgres "$pgdir"
      asuser() { runuser -u postgres -- "$@"; }
    else
      asuser() { "$@"; }
    fi
    if [ ! -f "$pgdir/data/PG_VERSION" ]; then
      asuser "$pgbin/initdb" -D "$pgdir/data" -U postgres --auth=trust --encoding=UTF8 --locale=C.UTF-8 >"$pgdir/initdb.log" 2>&1 \
        || { echo "initdb failed, see $pgdir/initdb.log" >&2; exit 1; }
    fi
    if ! asuser "$pgbin/pg_ctl" -D "$pgdir/data" status >/dev/null 2>&1; then
      asuser "$pgbin/pg_ctl" -D "$pgdir/data" -l "$pgdir/postgres.log" -w -t 60 \
        -o "-p $pgport -k $pgdir -c listen_addresses=127.0.0.1 -c max_connections=400 -c synchronous_commit=off" start >&2 9>&- \
        || { echo "PostgreSQL did not start, see $pgdir/postgres.log" >&2; exit 1; }
    fi

    # build the TDS server when it is missing or older than its sources; the files are moved into place
    # (never written over), as a running server maps them
    if [ ! -f "$dll" ] || [ -n "$(find "$here" -maxdepth 1 \( -name '*.vb' -o -name '*.vbproj' \) -newer "$dll" 2>/dev/null)" ]; then
      rm -rf "$here/bin/stage"
      (cd "$here" && dotnet build -c Release -nologo -v q -o "$here/bin/stage" >"$pgdir/build.log" 2>&1 9>&-) \
        || { echo "build of the SQL Server stand-in failed, see $pgdir/build.log" >&2; exit 1; }
      mkdir -p "$out"
      for f in "$here"/bin/stage/*; do mv -f "$f" "$out/"; done
      rm -rf "$here/bin/stage"
    fi

    run_server() {  # starts the server in the background; its pid in $! of the caller
      EVLETO_PG_CONN="Host=127.0.0.1;Port=$pgport;Username=postgres" EVLETO_TDS_PORT="$tdsport" EVLETO_TDS_READY="$pgdir/tds.ready" \
        nohup dotnet "$dll" >>"$pgdir/tds.log" 2>&1 </dev/null 9>&- &
    }
    wait_ready() {  # waits for the server $1 to listen; false when it died or timed out
      local i
      for i in $(seq 1 120); do
        [ -f "$pgdir/tds.ready" ] && return 0
        kill -0 "$1" 2>/dev/null || return 1
        sleep 0.5
      done
      return 1
    }
    stamp="$(stat -c '%Y %s' "$dll")"
    if ! (exec 3<>"/dev/tcp/127.0.0.1/$tdsport") 2>/dev/null; then
      rm -f "$pgdir/tds.ready"
      run_server; new=$!
      wait_ready "$new" || { echo "SQL Server stand-in did not start, see $pgdir/tds.log" >&2; exit 1; }
      echo "$new" >"$pgdir/tds.pid"; echo "$stamp" >"$pgdir/tds.stamp"
    elif [ -f "$pgdir/tds.pid" ] && kill -0 "$(cat "$pgdir/tds.pid")" 2>/dev/null && [ "$stamp" != "$(cat "$pgdir/tds.stamp" 2>/dev/null)" ]; then
      # a newer build: the new server takes over the port, the old one serves its open connections out
      old="$(cat "$pgdir/tds.pid")"
      rm -f "$pgdir/tds.ready"
      run_server; new=$!
      if wait_ready "$new"; then
        echo "$new" >"$pgdir/tds.pid"; echo "$stamp" >"$pgdir/tds.stamp"
        kill -TERM "$old" 2>/dev/null
        echo "SQL Server stand-in: new build took over from $old" >&2
      else
        kill -KILL "$new" 2>/dev/null
        echo "SQL Server stand-in: the new build could not take over the port; the running server is kept (restart: stop.sh, start.sh)" >&2
      fi
    fi
    exit 0
  ) 9>"$pgdir/start.lock" || return 1

  # Windows sign-in (Integrated Security) through gss-ntlmssp: a user file naming this user
  ntlm="$pgdir/ntlm_user_file"
  printf '%s:%s:%s\n' "EVLETO" "$(id -un)" "evleto" "WORKGROUP" "$(id -un)" "evleto" >"$ntlm"
  chmod 644 "$ntlm"
  export NTLM_USER_FILE="$ntlm"
  echo "SQL Server stand-in up on 127.0.0.1:$tdsport (PostgreSQL $pgdir, port $pgport; log $pgdir/tds.log)" >&2
  echo "export NTLM_USER_FILE=$ntlm"
}
evleto_sql_start "$@"
