#!/usr/bin/env bash
# Stands in for the SQL Server the program was written for: starts PostgreSQL 15 in a cluster of its
# own (127.0.0.1:15432 only), makes role and database bizcardpro, and loads stubs/sqlserver/shims.sql
# and then src/db/*.sql (name order) into a new database. It also starts the SQL Server endpoint (TDS on
# 127.0.0.1:1433) that does the program's SqlClient backup and restore on this database. Debian's psqlODBC is
# registered under the driver name "SQL Server" as well, for the old-version database of the data conversion
# (DRIVER={SQL Server}, no port: libpq takes it from PGPORT, as the README's start command sets it).
#
#   bash stubs/sqlserver/start.sh          the database is made anew from src/db (CI: same state every run)
#   bash stubs/sqlserver/start.sh --keep   an existing database bizcardpro is kept as it is
#
# Run as root (or as the postgres user). Calling it while the server runs is fine.
# The cluster lives in $BCP_PGBASE (default /var/lib/postgresql/bizcardpro-15), outside the work tree.
set -euo pipefail

PGBIN=/usr/lib/postgresql/15/bin
PORT=15432
BASE=${BCP_PGBASE:-/var/lib/postgresql/bizcardpro-15}
DATA=$BASE/data
SOCK=$BASE/run
DB=bizcardpro
ROLE=bizcardpro
PASS=bizcardpro
ROOT=$(cd "$(dirname "$0")/../.." && pwd)

KEEP=0
case "${1:-}" in
  --keep) KEEP=1 ;;
  --fresh|"") KEEP=0 ;;
  *) echo "usage: $0 [--keep|--fresh]" >&2; exit 2 ;;
esac

as_pg() {
  if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi
}

mkdir -p "$BASE" "$SOCK"
[ "$(id -u)" = 0 ] && chown postgres: "$BASE" "$SOCK"

# A data folder left by an earlier run is reused when it is a PostgreSQL 15 cluster; anything else is replaced.
if [ -d "$DATA" ] && [ "$(cat "$DATA/PG_VERSION" 2>/dev/null)" != 15 ]; then
  echo "start.sh: replacing unusable data folder $DATA"
  rm -rf "$DATA"
fi
if [ ! -d "$DATA" ]; then
  as_pg "$PGBIN/initdb" -D "$DATA" -U postgres -E UTF8 --locale=C.UTF-8 \
    --auth-local=trust --auth-host=scram-sha-256 >"$BASE/initdb.log" 2>&1 \
    || { cat "$BASE/initdb.log" >&2; exit 1; }
fi
[ "$(id -u)" = 0 ] && chown -R postgres: "$DATA"

pg_start() {
  as_pg "$PGBIN/pg_ctl" -D "$DATA" -l "$BASE/server.log" -w -t 30 \
    -o "-p $PORT -k $SOCK -c listen_addresses=127.0.0.1" start >/dev/null
}
if ! as_pg "$PGBIN/pg_ctl" -D "$DATA" status >/dev/null 2>&1; then
  # A postmaster.pid left by a server that is gone (machine restarted) can block the start once.
  if ! pg_start; then
    rm -f "$DATA/postmaster.pid"
    pg_start || { echo "start.sh: PostgreSQL did not start (is port $PORT taken?)" >&2; tail -20 "$BASE/server.log" >&2; exit 1; }
  fi
fi

# The SQL Server endpoint for the program's SqlClient backup and restore (SqlServerEndpoint.vb, built with stubs/):
# started once, in the background, keeping no caller's output open; it reaches PostgreSQL through PGHOST/PGPORT.
EXE=$ROOT/stubs/sqlserver/bin/Release/net48/SqlServerEndpoint.exe
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  if [ -f "$EXE" ]; then
    PGHOST=127.0.0.1 PGPORT=$PORT PATH=$PGBIN:$PATH setsid mono "$EXE" </dev/null >>"$BASE/endpoint.log" 2>&1 &
    for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
  else
    echo "start.sh: $EXE is not built: backup and restore have no SQL Server endpoint" >&2
  fi
fi

if [ "$(id -u)" = 0 ] && ! odbcinst -q -d -n "SQL Server" >/dev/null 2>&1; then
  printf '[SQL Server]\nDescription=PostgreSQL standing in for SQL Server\nDriver=psqlodbcw.so\n' | odbcinst -i -d -r >/dev/null
fi

psql_su() { PGOPTIONS="-c client_min_messages=warning" as_pg "$PGBIN/psql" -X -q -v ON_ERROR_STOP=1 -h "$SOCK" -p "$PORT" -U postgres -d postgres "$@"; }

# The role is made if missing, and its password is set again in case an old cluster had another one.
# It may create databases: the tests make an old version's database beside it for the data conversion.
psql_su -c "DO \$\$ BEGIN
  IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = '$ROLE') THEN CREATE ROLE $ROLE LOGIN; END IF;
  ALTER ROLE $ROLE LOGIN CREATEDB PASSWORD '$PASS';
END \$\$;"

if [ "$KEEP" = 1 ] && [ "$(psql_su -tAc "SELECT 1 FROM pg_database WHERE datname = '$DB'")" = 1 ]; then
  echo "start.sh: PostgreSQL on 127.0.0.1:$PORT, database $DB kept"
  exit 0
fi

# The schema is loaded into a new database under another name first, so a failed load leaves the old one.
psql_su -c "DROP DATABASE IF EXISTS ${DB}_load WITH (FORCE)"
psql_su -c "CREATE DATABASE ${DB}_load OWNER $ROLE TEMPLATE template0 ENCODING 'UTF8'"
files=("$ROOT/stubs/sqlserver/shims.sql")
for f in "$ROOT"/src/db/*.sql; do [ -e "$f" ] && files+=("$f"); done
args=()
for f in "${files[@]}"; do args+=(-f "$f"); done
# The column names as src/db writes them (PostgreSQL keeps only their lower case): every identifier with
# a capital letter whose lower case is a column of a table or view, one spelling each (shims.sql, clsDataTable).
ids=$(cat "$ROOT"/src/db/*.sql | grep -ohE '\b[A-Za-z_][A-Za-z0-9_]*\b' | grep '[A-Z]' | sort -u | tr '\n' ' ' || true)
args+=(-c "INSERT INTO sys_column_names SELECT DISTINCT ON (lower(s)) s FROM unnest(string_to_array(trim('$ids'), ' ')) s
  WHERE lower(s) IN (SELECT column_name FROM information_schema.columns WHERE table_schema = 'public') ORDER BY lower(s), s")
# Loaded as the application role over TCP, so the objects belong to it and its password is checked.
if ! PGPASSWORD=$PASS PGCLIENTENCODING=UTF8 "$PGBIN/psql" -X -q -v ON_ERROR_STOP=1 --single-transaction \
     -h 127.0.0.1 -p "$PORT" -U "$ROLE" -d "${DB}_load" "${args[@]}" >"$BASE/load.log" 2>&1; then
  cat "$BASE/load.log" >&2
  psql_su -c "DROP DATABASE IF EXISTS ${DB}_load WITH (FORCE)"
  echo "start.sh: loading the schema failed" >&2
  exit 1
fi
psql_su -c "DROP DATABASE IF EXISTS $DB WITH (FORCE)"
psql_su -c "ALTER DATABASE ${DB}_load RENAME TO $DB"
echo "start.sh: PostgreSQL on 127.0.0.1:$PORT, database $DB loaded from ${#files[@]} file(s)"
