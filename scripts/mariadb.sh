#!/usr/bin/env bash
# Starts Debian's MariaDB in a folder of its own on 127.0.0.1:3307, with the database and user that
# src/App.config names. Run again, it leaves a running server and existing data as they are.
set -euo pipefail
dir=${TORRARA_DB_DIR:-/tmp/torrara-mariadb}
conf=$dir/my.cnf
mkdir -p "$dir"
cat > "$conf" <<CNF
[mysqld]
datadir=$dir/data
socket=$dir/mysqld.sock
pid-file=$dir/mysqld.pid
port=3307
bind-address=127.0.0.1
lower_case_table_names=1
user=root
CNF
if [ ! -d "$dir/data/mysql" ]; then
  mariadb-install-db --defaults-file="$conf" --auth-root-authentication-method=normal > "$dir/install.log"
fi
if ! mariadb-admin -S "$dir/mysqld.sock" -uroot ping > /dev/null 2>&1; then
  mariadbd --defaults-file="$conf" > "$dir/mariadbd.log" 2>&1 &
  for _ in $(seq 60); do
    mariadb-admin -S "$dir/mysqld.sock" -uroot ping > /dev/null 2>&1 && break
    sleep 1
  done
fi
mariadb -S "$dir/mysqld.sock" -uroot <<SQL
CREATE DATABASE IF NOT EXISTS torrara CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'torrara'@'127.0.0.1' IDENTIFIED BY 'torrara';
GRANT ALL ON torrara.* TO 'torrara'@'127.0.0.1';
SQL
