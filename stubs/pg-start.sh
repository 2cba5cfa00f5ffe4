#!/bin/bash
# Stand-in for the Oracle server: starts PostgreSQL on 127.0.0.1:55432 in a folder of its own,
# (re)creates role and database tenpo as the shipped settings name them, and loads the schema and
# the Oracle compatibility functions. With --sample it also loads the sample stores.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
bin=/usr/lib/postgresql/15/bin
dir=/var/tmp/frmtenpo-pg
port=55432
if ! runuser -u postgres -- "$bin/pg_ctl" -D "$dir/data" status >/dev/null 2>&1; then
    rm -rf "$dir" && mkdir -p "$dir" && chown postgres "$dir"
    runuser -u postgres -- "$bin/initdb" -D "$dir/data" -A trust -E UTF8 >/dev/null
    runuser -u postgres -- "$bin/pg_ctl" -D "$dir/data" -l "$dir/log" -w \
        -o "-c listen_addresses=127.0.0.1 -p $port -k $dir" start >/dev/null
fi
psql() { PGOPTIONS="-c client_min_messages=warning" runuser -u postgres -- /usr/bin/psql -h "$dir" -p $port -q -v ON_ERROR_STOP=1 "$@"; }
psql -d postgres -c "DROP DATABASE IF EXISTS tenpo WITH (FORCE)" -c "DROP ROLE IF EXISTS tenpo" \
     -c "CREATE ROLE tenpo LOGIN PASSWORD 'tenpo'" -c "CREATE DATABASE tenpo OWNER tenpo ENCODING 'UTF8'"
for f in "$root/src/SQL/schema.sql" "$root/stubs/postgres/compat.sql" ${1:+"$root/stubs/postgres/sample.sql"}; do
    psql -U tenpo -d tenpo -f - < "$f"
done
