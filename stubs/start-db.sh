#!/usr/bin/env bash
# Starts the stand-in Oracle server: a private PostgreSQL 15 cluster on localhost port 1521 with
# database ORCL loaded from OracleClient/schema.sql. Running it again does no harm.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
bin=/usr/lib/postgresql/15/bin
data=${QUERYPLAN_PGDATA:-/tmp/queryplan-pgdata}
as_pg() { runuser -u postgres -- "$@"; }

if [ ! -f "$data/PG_VERSION" ]; then
    mkdir -p "$data" && chown postgres: "$data"
    as_pg "$bin/initdb" -D "$data" -U postgres --auth-local=trust --auth-host=scram-sha-256 >/dev/null
fi
if ! as_pg "$bin/pg_ctl" -D "$data" status >/dev/null 2>&1; then
    as_pg "$bin/pg_ctl" -D "$data" -w -l "$data/server.log" \
        -o "-p 1521 -c listen_addresses=localhost -c unix_socket_directories=/tmp" start >/dev/null
fi
psql=(psql -h /tmp -p 1521 -U postgres -v ON_ERROR_STOP=1 -q)
if [ -z "$("${psql[@]}" -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = 'ORCL'")" ]; then
    "${psql[@]}" -d postgres -c 'CREATE DATABASE "ORCL"'
    "${psql[@]}" -d ORCL -f "$here/OracleClient/schema.sql"
fi
echo "stand-in Oracle server: localhost:1521/ORCL"
