#!/usr/bin/env bash
# Starts a local MariaDB (in place of SQL Server) on 127.0.0.1:${MINETRA_DB_PORT:-3306}, with its
# data in .mariadb/ of the project; creates the account of the tests and examples (minetra /
# minetra), lets the current OS user in with no password (what Windows authentication maps to),
# and loads the schema of the system database "minetra". Running it again does no harm.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
DIR=$ROOT/.mariadb
SOCK=$DIR/mysqld.sock
OSUSER=$(id -un)

if ! mariadb-admin --socket="$SOCK" ping >/dev/null 2>&1; then
  if [ ! -d "$DIR/data/mysql" ]; then
    mkdir -p "$DIR"
    mariadb-install-db --no-defaults --datadir="$DIR/data" --auth-root-authentication-method=normal --user="$OSUSER" >"$DIR/install.log" 2>&1
  fi
  # SQL Server's string literals know no backslash escapes; nor do these.
  mariadbd --no-defaults --datadir="$DIR/data" --socket="$SOCK" --pid-file="$DIR/mysqld.pid" \
    --port="${MINETRA_DB_PORT:-3306}" --bind-address=127.0.0.1 --user="$OSUSER" \
    --sql-mode=STRICT_TRANS_TABLES,NO_ENGINE_SUBSTITUTION,NO_BACKSLASH_ESCAPES >"$DIR/mysqld.log" 2>&1 &
  for _ in $(seq 60); do mariadb-admin --socket="$SOCK" ping >/dev/null 2>&1 && break; sleep 1; done
fi

mariadb --socket="$SOCK" -uroot <<SQL
DROP USER IF EXISTS ''@'localhost', ''@'$(hostname)';
CREATE USER IF NOT EXISTS 'minetra'@'%' IDENTIFIED BY 'minetra';
GRANT ALL ON *.* TO 'minetra'@'%';
CREATE USER IF NOT EXISTS '$OSUSER'@'localhost';
CREATE USER IF NOT EXISTS '$OSUSER'@'127.0.0.1';
GRANT ALL ON *.* TO '$OSUSER'@'localhost';
GRANT ALL ON *.* TO '$OSUSER'@'127.0.0.1';
CREATE DATABASE IF NOT EXISTS minetra;
SQL
mariadb --socket="$SOCK" -uroot minetra < "$ROOT/LORVAVEXMINETRACoreFoundationeBO/src/Schema.sql"
echo "MariaDB ready on 127.0.0.1:${MINETRA_DB_PORT:-3306}"
