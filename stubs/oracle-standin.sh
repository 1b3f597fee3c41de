#!/bin/bash
# Stand-in for the shop's Oracle server: a local PostgreSQL 15 cluster on 127.0.0.1 at the port
# that src/INI/初期設定.xml names. "start" creates the cluster when needed, starts it, and
# (re)creates the database with src/DB/schema.sql and the sample rows of stubs/seed.sql;
# "stop" stops it.
set -e
here=$(cd "$(dirname "$0")" && pwd)
root=$(dirname "$here")
ini="$root/src/INI/初期設定.xml"
conn=$(iconv -f SHIFT_JIS -t UTF-8 "$ini" | sed -n 's:.*<Xmlオラクル>\(.*\)</Xmlオラクル>.*:\1:p')
port=$(echo "$conn" | sed -n 's/.*Port=\([0-9]*\).*/\1/p')
db=$(echo "$conn" | sed -n 's/.*Database=\([^;]*\).*/\1/p')
data=/tmp/sk1230-standin
bin=/usr/lib/postgresql/15/bin
pg() { PGOPTIONS="-c client_min_messages=warning" runuser -u postgres -- "$@"; }

case "${1:-start}" in
start)
    if [ ! -x "$bin/pg_ctl" ]; then
        apt-get update -qq && apt-get install -y -qq --no-install-recommends postgresql-15 >/dev/null
    fi
    if [ ! -f "$data/PG_VERSION" ]; then
        mkdir -p "$data" && chown postgres "$data"
        pg "$bin/initdb" -D "$data" -A trust -E UTF8 --locale=C.UTF-8 >/dev/null
    fi
    if ! pg "$bin/pg_ctl" -D "$data" status >/dev/null 2>&1; then
        pg "$bin/pg_ctl" -D "$data" -w -l "$data/server.log" \
            -o "-p $port -k /tmp -c listen_addresses=localhost" start >/dev/null
    fi
    pg psql -q -h localhost -p "$port" -d postgres -c "DROP DATABASE IF EXISTS $db" -c "CREATE DATABASE $db"
    cat "$root/src/DB/schema.sql" "$here/seed.sql" | pg psql -q -v ON_ERROR_STOP=1 -h localhost -p "$port" -d "$db"
    echo "stand-in ready on localhost:$port, database $db"
    ;;
stop)
    pg "$bin/pg_ctl" -D "$data" -m fast stop
    ;;
esac
