#!/usr/bin/env bash
# Database of the host stand-in (run as root): starts PostgreSQL 15 (cluster main) if it is not
# running, sets the postgres user's password to postgres, creates database elmevex when it is
# missing (--fresh: drops it first) and loads schema.sql, functions.sql and data.sql, which are
# idempotent, so a run on an existing database keeps its rows.
set -e
cd "$(dirname "$0")"
DB=elmevex
export PGOPTIONS='-c client_min_messages=warning'
sql() { runuser -u postgres -- psql -X -q -v ON_ERROR_STOP=1 "$@"; }

pg_lsclusters -h | awk '$1 == 15 && $2 == "main"' | grep -q . || pg_createcluster 15 main > /dev/null
pg_lsclusters -h | awk '$1 == 15 && $2 == "main" {print $4}' | grep -q online || pg_ctlcluster 15 main start

sql -d postgres -c "alter user postgres password 'postgres'"
[ "$1" = --fresh ] && sql -d postgres -c "drop database if exists $DB with (force)"
[ -n "$(sql -d postgres -Atc "select 1 from pg_database where datname = '$DB'")" ] ||
    sql -d postgres -c "create database $DB template template0 encoding 'UTF8' locale 'C.UTF-8'"
for f in schema.sql functions.sql data.sql; do
    sql -d $DB < "$f"
done
echo "database $DB ready"
