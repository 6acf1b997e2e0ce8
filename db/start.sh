#!/bin/bash
# Starts this project's private MariaDB (its own data folder outside the work tree, bound to
# 127.0.0.1 on port 3307, lower_case_table_names=1) unless it already runs. On the first start it
# creates the database and user that src/App.config names, loads db/schema.sql and, for trying the
# program, db/sample.sql. Stop it with: mariadb-admin --socket="$ICITEMS_DB_DIR/mysqld.sock" -uroot shutdown
set -e
here="$(cd "$(dirname "$0")" && pwd)"
dir="${ICITEMS_DB_DIR:-$HOME/.local/share/icitemsixdefen-mariadb}"
sock="$dir/mysqld.sock"
sql() { mariadb --no-defaults --socket="$sock" -uroot "$@"; }

if ! mariadb-admin --no-defaults --socket="$sock" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$dir/data/mysql" ]; then
    mkdir -p "$dir/data"
    mariadb-install-db --no-defaults --datadir="$dir/data" --user="$(id -un)" \
      --auth-root-authentication-method=normal --skip-test-db >"$dir/install.log" 2>&1
  fi
  mariadbd --no-defaults --datadir="$dir/data" --socket="$sock" --pid-file="$dir/mysqld.pid" \
    --bind-address=127.0.0.1 --port=3307 --lower-case-table-names=1 --user="$(id -un)" \
    --log-error="$dir/error.log" >/dev/null 2>&1 &
  for i in $(seq 60); do
    mariadb-admin --no-defaults --socket="$sock" -uroot ping >/dev/null 2>&1 && break
    sleep 1
  done
fi

if [ -z "$(sql -N -e "SHOW DATABASES LIKE 'icitemsdb'")" ]; then
  sql -e "CREATE DATABASE icitemsdb; CREATE USER IF NOT EXISTS 'icitems'@'127.0.0.1' IDENTIFIED BY 'icitems';
    GRANT ALL ON icitemsdb.* TO 'icitems'@'127.0.0.1';"
  sql icitemsdb <"$here/schema.sql"
  sql icitemsdb <"$here/sample.sql"
fi
echo "MariaDB is up on 127.0.0.1:3307 (data in $dir)"
