#!/bin/bash
# Starts MariaDB for the program (database BDASYSAC on 127.0.0.1:3306) and loads schema.sql and seed.sql.
# Run as root on Debian. Safe to run again: it installs and initialises only what is missing, and it
# drops and reloads BDASYSAC unless PRINERA_DB_KEEP is set.
# Settings (environment): PRINERA_DB_DIR (data folder), PRINERA_DB_PORT, PRINERA_DB_USER, PRINERA_DB_PASSWORD.
set -e
HERE=$(cd "$(dirname "$0")" && pwd)
DATADIR=${PRINERA_DB_DIR:-/var/lib/prinera-db}
PORT=${PRINERA_DB_PORT:-3306}
DBUSER=${PRINERA_DB_USER:-prinera}
DBPASS=${PRINERA_DB_PASSWORD:-prinera}
SOCK=$DATADIR/mariadb.sock
export PATH=$PATH:/usr/sbin:/usr/bin
# MSSQL: [names], PIPES_AS_CONCAT, ANSI_QUOTES; NO_BACKSLASH_ESCAPES: a \ in a string is just a \, as in T-SQL.
# Not strict, so '' into an int column gives 0 as SQL Server does.
SQLMODE=MSSQL,NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION

if ! command -v mariadbd >/dev/null; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mariadb-server >/dev/null
fi

if [ ! -d "$DATADIR/mysql" ]; then
  mkdir -p "$DATADIR"
  mariadb-install-db --no-defaults --user=root --datadir="$DATADIR" --lower-case-table-names=1 \
    --auth-root-authentication-method=normal >"$DATADIR/install.log" 2>&1
fi

if ! mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
  nohup mariadbd --no-defaults --user=root --datadir="$DATADIR" --socket="$SOCK" --port="$PORT" \
    --bind-address=127.0.0.1 --skip-name-resolve --lower-case-table-names=1 \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --sql-mode="$SQLMODE" \
    --log-error="$DATADIR/mariadb.err" --pid-file="$DATADIR/mariadb.pid" >/dev/null 2>&1 &
  for i in $(seq 1 60); do
    mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break
    sleep 1
  done
fi
mariadb-admin --no-defaults --socket="$SOCK" -uroot ping >/dev/null || { echo "MariaDB did not start, see $DATADIR/mariadb.err"; exit 1; }

SQL="mariadb --no-defaults --default-character-set=utf8mb4 --socket=$SOCK -uroot"
# PRINERA_DB_KEEP=1 (the program's start) keeps a database that is already loaded.
if [ -n "${PRINERA_DB_KEEP:-}" ] && $SQL -e "USE BDASYSAC" 2>/dev/null; then
  echo "MariaDB ready on 127.0.0.1:$PORT, database BDASYSAC kept"; exit 0
fi
$SQL <<EOF
SET GLOBAL sql_mode='$SQLMODE';
CREATE USER IF NOT EXISTS '$DBUSER'@'127.0.0.1' IDENTIFIED BY '$DBPASS';
CREATE USER IF NOT EXISTS '$DBUSER'@'localhost' IDENTIFIED BY '$DBPASS';
GRANT ALL PRIVILEGES ON *.* TO '$DBUSER'@'127.0.0.1' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO '$DBUSER'@'localhost' WITH GRANT OPTION;
DROP DATABASE IF EXISTS BDASYSAC;
CREATE DATABASE BDASYSAC CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
DROP DATABASE IF EXISTS BDQUANELIA;
CREATE DATABASE BDQUANELIA CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
EOF
$SQL BDQUANELIA < "$HERE/bdquanelia.sql"
$SQL BDASYSAC < "$HERE/schema.sql"
$SQL BDASYSAC < "$HERE/seed.sql"
echo "MariaDB ready on 127.0.0.1:$PORT (socket $SOCK), database BDASYSAC loaded, user $DBUSER"
