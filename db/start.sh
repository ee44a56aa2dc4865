#!/usr/bin/env bash
# Starts the program's private MariaDB on 127.0.0.1:3307 and loads db/lantalia.sql into the
# database lantalia (user lantalia, password lantalia). Idempotent: installs mariadb-server when it
# is missing, initialises the data directory once, starts the server when it is not running and
# loads the schema when the database is new. `--reload` drops and reloads the database.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
DATA=${LANTALIA_DB_DIR:-/tmp/lantalia-mariadb}
PORT=${LANTALIA_DB_PORT:-3307}
SOCK="$DATA/mysqld.sock"

if ! command -v mariadbd >/dev/null 2>&1 && ! command -v mysqld >/dev/null 2>&1; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mariadb-server >/dev/null
fi
MYSQLD=$(command -v mariadbd || command -v mysqld)

mkdir -p "$DATA"
cat > "$DATA/my.cnf" <<CNF
[mysqld]
datadir=$DATA/data
socket=$SOCK
port=$PORT
bind-address=127.0.0.1
pid-file=$DATA/mysqld.pid
lower_case_table_names=1
sql_mode=NO_BACKSLASH_ESCAPES,NO_ENGINE_SUBSTITUTION
character-set-server=utf8mb4
collation-server=utf8mb4_general_ci
skip-log-bin
user=root
CNF

if [ ! -d "$DATA/data/mysql" ]; then
  mariadb-install-db --defaults-file="$DATA/my.cnf" --auth-root-authentication-method=normal >/dev/null
fi

if ! mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
  "$MYSQLD" --defaults-file="$DATA/my.cnf" >"$DATA/mysqld.log" 2>&1 &
  for _ in $(seq 1 60); do
    mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break
    sleep 0.5
  done
fi

sql() { mariadb --socket="$SOCK" -uroot "$@"; }
if [ "${1:-}" = "--reload" ]; then sql -e "DROP DATABASE IF EXISTS lantalia"; fi
if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'lantalia'")" ]; then
  sql -e "CREATE DATABASE lantalia CHARACTER SET utf8mb4;
          CREATE USER IF NOT EXISTS 'lantalia'@'127.0.0.1' IDENTIFIED BY 'lantalia';
          CREATE USER IF NOT EXISTS 'lantalia'@'localhost' IDENTIFIED BY 'lantalia';
          GRANT ALL ON *.* TO 'lantalia'@'127.0.0.1'; GRANT ALL ON *.* TO 'lantalia'@'localhost';"
  sql lantalia < "$here/lantalia.sql"
fi
echo "MariaDB ready on 127.0.0.1:$PORT (database lantalia)"
