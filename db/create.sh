#!/bin/bash
# Creates (or re-creates) the program's database on this machine's PostgreSQL 15, the SQL Server stand-in:
# compatibility objects (stubs/SqlServerStandIn/compat.sql), then db/schema.sql and db/seed.sql.
# Usage: bash db/create.sh [--if-missing]   (database zalsanex, role zalsanex / zalsanex, 127.0.0.1:5432)
#        --if-missing keeps an existing database as it is.
set -euo pipefail
cd "$(dirname "$0")/.."
DB=${ZALSANEX_DB:-zalsanex}

if ! pg_lsclusters -h | grep -q online; then
  pg_ctlcluster 15 main start
fi
as_postgres() { su postgres -c "psql -X -q -v ON_ERROR_STOP=1 $*"; }
if [ "${1:-}" = --if-missing ] && su postgres -c "psql -XtAc \"SELECT 1 FROM pg_database WHERE datname = '$DB'\"" | grep -q 1; then
  echo "database $DB kept"; exit 0
fi

as_postgres "-d postgres" >/dev/null 2>&1 <<SQL
DO \$\$ BEGIN
  IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'zalsanex') THEN
    CREATE ROLE zalsanex LOGIN PASSWORD 'zalsanex';
  END IF;
END \$\$;
SELECT pg_terminate_backend(pid) FROM pg_stat_activity WHERE datname = '$DB' AND pid <> pg_backend_pid();
DROP DATABASE IF EXISTS $DB;
CREATE DATABASE $DB OWNER zalsanex ENCODING 'UTF8' TEMPLATE template0;
GRANT pg_write_server_files TO zalsanex; -- SP_BackupBDControlRisk writes the copy with COPY ... TO a file
SQL

for f in stubs/SqlServerStandIn/compat.sql db/schema.sql db/seed.sql; do
  if [ -f "$f" ]; then
    if [ "$f" = stubs/SqlServerStandIn/compat.sql ]; then
      as_postgres "-d $DB" < "$f"
    else
      (echo "SET ROLE zalsanex;"; cat "$f") | as_postgres "-d $DB"
    fi
  fi
done
echo "database $DB ready"
