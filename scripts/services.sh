#!/bin/bash
# Starts and stops what the program needs on this machine: PostgreSQL (the database stand-in,
# loaded fresh from db/*.sql), the ASMX service host (stubs/WebServices) and, for tests, Xvfb.
# Settings come from TransBrowser/App.config, the one place the suite keeps them.
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
setting() { sed -n "s/.*key=\"$1\" value=\"\([^\"]*\)\".*/\1/p" "$ROOT/TransBrowser/App.config"; }
DB_NAME=$(setting DbName); DB_USER=$(setting DbUser); DB_PASSWORD=$(setting DbPassword)
RUN=/tmp/hrsuite-$(echo "$ROOT" | md5sum | cut -c1-8); mkdir -p $RUN
WS_LOG=$RUN/ws.log

start_db() {
  local cluster; cluster=$(pg_lsclusters -h | head -1 | awk '{print $1" "$2}')
  [ -z "$cluster" ] && { echo "no PostgreSQL cluster"; return 1; }
  pg_isready -h 127.0.0.1 -q || { pg_ctlcluster $cluster start && touch $RUN/pg.started; }
  for _ in $(seq 30); do pg_isready -h 127.0.0.1 -q && break; sleep 1; done
  su postgres -c "psql -q -c \"DO \\\$\\\$BEGIN IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = '$DB_USER') THEN CREATE ROLE $DB_USER LOGIN PASSWORD '$DB_PASSWORD'; END IF; END\\\$\\\$\""
  su postgres -c "dropdb --if-exists -f $DB_NAME && createdb -O $DB_USER $DB_NAME"
  for f in "$ROOT"/db/*.sql; do
    PGPASSWORD=$DB_PASSWORD psql -q -h 127.0.0.1 -U "$DB_USER" -d "$DB_NAME" -v ON_ERROR_STOP=1 -f "$f" >/dev/null || { echo "loading $f failed"; return 1; }
  done
}

start_ws() {
  (cd "$ROOT/stubs/WebServices/bin" && exec mono WebServices.exe) >"$WS_LOG" 2>&1 &
  echo $! > $RUN/ws.pid
  for _ in $(seq 60); do curl -s -o /dev/null "$(setting ServiceUrl)?WSDL" && return 0; sleep 1; done
  echo "service host did not start"; cat "$WS_LOG"; return 1
}

start_xvfb() {
  if [ -z "$DISPLAY" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    echo $! > $RUN/xvfb.pid
    export DISPLAY=:99
    sleep 1
  fi
}

stop_all() {
  for p in $RUN/ws.pid $RUN/xvfb.pid; do
    [ -f $p ] && kill "$(cat $p)" 2>/dev/null; rm -f $p
  done
  if [ -f $RUN/pg.started ]; then
    pg_ctlcluster $(pg_lsclusters -h | head -1 | awk '{print $1" "$2}') stop 2>/dev/null; rm -f $RUN/pg.started
  fi
}
