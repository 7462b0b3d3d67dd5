#!/bin/bash
# Stand-in for the host's SQL Server: starts the project's PostgreSQL on 127.0.0.1:54329 (data in
# .pgdata) and makes the database "telefon" anew from the schema files. With --keep an existing
# database is kept.
set -e
cd "$(dirname "$0")/../.."
BIN=/usr/lib/postgresql/15/bin
DATA="$PWD/.pgdata"
PSQL="psql -q -h 127.0.0.1 -p 54329 -U postgres -v ON_ERROR_STOP=1"
if [ ! -f "$DATA/PG_VERSION" ]; then
  mkdir -p "$DATA" && chown postgres "$DATA"
  su postgres -c "$BIN/initdb -D '$DATA' -A trust -U postgres" > /dev/null
fi
if ! su postgres -c "$BIN/pg_ctl -D '$DATA' status" > /dev/null; then
  su postgres -c "$BIN/pg_ctl -D '$DATA' -l '$DATA/log' -w -o \"-p 54329 -k /tmp -c listen_addresses=127.0.0.1\" start" > /dev/null
fi
if [ "$1" = "--keep" ] && $PSQL -d telefon -c "select 1" > /dev/null 2>&1; then exit 0; fi
$PSQL -d postgres -c "DROP DATABASE IF EXISTS telefon" -c "CREATE DATABASE telefon"
$PSQL -d telefon -f stubs/Database/sqlserver.sql -f src/Telefonwartung.sql -f stubs/Database/host.sql
