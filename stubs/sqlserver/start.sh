#!/usr/bin/env bash
# SQL Server's stand-in for MelvaLor: a private PostgreSQL server on 127.0.0.1 that the program
# reaches through ODBC (PeldaLin's UseDSN route). This script is not SQL Server and holds none of
# its code. It starts the server (initialising its data folder the first time), makes the login and
# the database, installs the ODBC data source, runs compat.sql (what the program's T-SQL needs of
# the engine), and on a new database creates the program's tables from MelvaLor.sql, as the
# program's own create-database button does. Running it again just checks that all is in place.
#   MELVALOR_PG_DIR   data folder (default /tmp/melvalor-pg)
#   MELVALOR_PG_PORT  port (default 55432)
#   MELVALOR_DB       database and data source name (default MelvaLor)
#   MELVALOR_DB_USER / MELVALOR_DB_PASSWORD   the login (default melvalor / melvalor)
set -euo pipefail
export PGOPTIONS="-c client_min_messages=warning"
here="$(cd "$(dirname "$0")" && pwd)"
dir="${MELVALOR_PG_DIR:-/tmp/melvalor-pg}"
port="${MELVALOR_PG_PORT:-55432}"
db="${MELVALOR_DB:-MelvaLor}"
user="${MELVALOR_DB_USER:-melvalor}"
pass="${MELVALOR_DB_PASSWORD:-melvalor}"
bin="$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -1)"

# PostgreSQL refuses to run as root: run it as the postgres account then.
as_pg() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

mkdir -p "$dir"
[ "$(id -u)" = 0 ] && chown postgres "$dir"
if [ ! -f "$dir/data/PG_VERSION" ]; then
  as_pg "$bin/initdb" -D "$dir/data" -U postgres --auth-local=trust --auth-host=scram-sha-256 -E UTF8 --locale=C.UTF-8 >/dev/null
fi
if ! as_pg "$bin/pg_ctl" -D "$dir/data" status >/dev/null 2>&1; then
  as_pg "$bin/pg_ctl" -D "$dir/data" -l "$dir/server.log" -w \
    -o "-p $port -k $dir -c listen_addresses=127.0.0.1" start >/dev/null
fi

psql_su() { as_pg "$bin/psql" -h "$dir" -p "$port" -U postgres -v ON_ERROR_STOP=1 -q "$@"; }
psql_su -d postgres -c "DO \$\$BEGIN IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = '$user') THEN CREATE ROLE $user LOGIN; END IF; END\$\$;"
psql_su -d postgres -c "ALTER ROLE $user PASSWORD '$pass' CREATEDB"
psql_su -d postgres -c "ALTER ROLE $user SET DateStyle = 'ISO, MDY'"
# template1 gets compat.sql too, so that every database made later (the program's Create Database) has it.
for d in template1 "$db" master; do
  if [ -z "$(psql_su -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = '$d'")" ]; then
    psql_su -d postgres -c "CREATE DATABASE \"$d\" OWNER $user"
  fi
  psql_su -d postgres -c "ALTER DATABASE \"$d\" SET DateStyle = 'ISO, MDY'"
  psql_su -d "$d" -f "$here/compat.sql"
done

# The ODBC data source, named after the database.
ini="$(mktemp)"
cat > "$ini" <<INI
[$db]
Description = MelvaLor on SQL Server's stand-in (PostgreSQL)
Driver = PostgreSQL Unicode
Servername = 127.0.0.1
Port = $port
Database = $db
BoolsAsChar = 0
ByteaAsLongVarBinary = 1
TextAsLongVarchar = 0
UnknownsAsLongVarchar = 0
MaxVarcharSize = 0
INI
if [ "$(id -u)" = 0 ]; then odbcinst -i -s -l -f "$ini" >/dev/null; else odbcinst -i -s -h -f "$ini" >/dev/null; fi
rm -f "$ini"

# A database without tables gets the program's (the script's parts are split on GO as the program does).
if [ -z "$(psql_su -d "$db" -tAc "SELECT to_regclass('public.location')")" ]; then
  sed 's/^GO\r\?$/;/' "$here/../../MelvaLor/MelvaLor.sql" \
    | PGPASSWORD="$pass" "$bin/psql" -h 127.0.0.1 -p "$port" -U "$user" -d "$db" -v ON_ERROR_STOP=1 -q >/dev/null
fi
# The fingerprint server's (NorveRia) table, where it is missing.
if [ -z "$(psql_su -d "$db" -tAc "SELECT to_regclass('public.firtable')")" ]; then
  PGPASSWORD="$pass" "$bin/psql" -h 127.0.0.1 -p "$port" -U "$user" -d "$db" -v ON_ERROR_STOP=1 -q \
    -f "$here/../../NorveRia/FirTable.sql" >/dev/null
fi
echo "SQL Server stand-in: PostgreSQL on 127.0.0.1:$port, database $db, login $user, ODBC data source $db"
