#!/usr/bin/env bash
# Crée (ou recrée à neuf) le rôle sypret et la base sypret depuis sypret.sql (à lancer en root, PostgreSQL démarré).
set -euo pipefail
DIR=$(cd "$(dirname "$0")" && pwd)
su postgres -c "psql -q -v ON_ERROR_STOP=1" >/dev/null <<'SQL'
DO $$ BEGIN
  IF NOT EXISTS (SELECT 1 FROM pg_roles WHERE rolname = 'sypret') THEN
    CREATE ROLE sypret LOGIN PASSWORD 'sypret';
  END IF;
END $$;
SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = 'sypret' AND pid <> pg_backend_pid();
DROP DATABASE IF EXISTS sypret;
CREATE DATABASE sypret OWNER sypret;
SQL
PGPASSWORD=sypret psql -q -v ON_ERROR_STOP=1 -h localhost -U sypret -d sypret -f "$DIR/sypret.sql" >/dev/null
