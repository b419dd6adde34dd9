#!/bin/bash
# Creates the PostgreSQL database "pharmacy" afresh (role pharmacy / password pharmacy) and loads
# db/schema.sql then db/seed.sql. Run as root on Debian with PostgreSQL 15 (package postgresql).
set -euo pipefail
cd "$(dirname "$0")"

pg_ctlcluster 15 main status >/dev/null 2>&1 || pg_ctlcluster 15 main start

runuser -u postgres -- psql -q -v ON_ERROR_STOP=1 <<'SQL'
SET client_min_messages = warning;
DO $$ BEGIN
    IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'pharmacy') THEN CREATE ROLE pharmacy; END IF;
END $$;
ALTER ROLE pharmacy LOGIN PASSWORD 'pharmacy';
DROP DATABASE IF EXISTS pharmacy WITH (FORCE);
CREATE DATABASE pharmacy OWNER pharmacy;
SQL

PGPASSWORD=pharmacy psql -q -v ON_ERROR_STOP=1 -h localhost -U pharmacy -d pharmacy -f schema.sql -f seed.sql
echo "database pharmacy loaded"
