#!/usr/bin/env bash
# Installs what the program needs (Mono, Xvfb, PostgreSQL from Debian's packages), starts
# PostgreSQL, and creates the database (sytavan, or $SYTAVAN_DBNAME) fresh from db/schema.sql.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
db=${SYTAVAN_DBNAME:-sytavan}
need=()
command -v mono >/dev/null || need+=(mono-devel)
command -v xvfb-run >/dev/null || need+=(xvfb xauth)
command -v pg_ctlcluster >/dev/null || need+=(postgresql)
if [ ${#need[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${need[@]}" >/dev/null
fi
ver=$(ls /etc/postgresql | sort -n | tail -1)
pg_ctlcluster "$ver" main status >/dev/null 2>&1 || pg_ctlcluster "$ver" main start
for i in $(seq 1 30); do pg_isready -q -h localhost && break; sleep 1; done
su postgres -c "psql -q -v ON_ERROR_STOP=1" <<SQL
DROP DATABASE IF EXISTS $db WITH (FORCE);
DO \$\$ BEGIN
  IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'sytavan') THEN CREATE ROLE sytavan LOGIN PASSWORD 'sytavan'; END IF;
END \$\$;
CREATE DATABASE $db OWNER sytavan;
SQL
PGPASSWORD=sytavan psql -q -v ON_ERROR_STOP=1 -h localhost -U sytavan -d "$db" -f "$here/schema.sql"
