#!/bin/bash
# Stand-in for the association's database server: starts Debian's MariaDB on 127.0.0.1 and,
# the first time, creates the user and loads src/BaseDeDatos/asajasocios.sql.
#   basedatos.sh DATADIR PORT [--fresh]     (--fresh reloads the schema into a new asajasocios)
set -e
DATADIR=${1:?datadir}
PORT=${2:?port}
RAIZ=$(cd "$(dirname "$0")/../.." && pwd)
SOCK="$DATADIR/mysqld.sock"
CLI="mysql --user=root --socket=$SOCK"
mkdir -p "$DATADIR"
if [ ! -d "$DATADIR/datos/mysql" ]; then
    mysql_install_db --user=root --datadir="$DATADIR/datos" >/dev/null
fi
if ! $CLI -e "select 1" >/dev/null 2>&1; then
    mysqld --user=root --datadir="$DATADIR/datos" --socket="$SOCK" --port="$PORT" \
        --bind-address=127.0.0.1 --pid-file="$DATADIR/mysqld.pid" --log-error="$DATADIR/error.log" \
        --lower-case-table-names=1 --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci >/dev/null 2>&1 &
    for i in $(seq 1 60); do $CLI -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
fi
$CLI -e "CREATE USER IF NOT EXISTS 'socios'@'%' IDENTIFIED BY 'socios';
         CREATE USER IF NOT EXISTS 'socios'@'localhost' IDENTIFIED BY 'socios';
         GRANT ALL ON *.* TO 'socios'@'%'; GRANT ALL ON *.* TO 'socios'@'localhost'; FLUSH PRIVILEGES;"
if [ "$3" = "--fresh" ] || ! $CLI -e "use asajasocios" >/dev/null 2>&1; then
    $CLI -e "DROP DATABASE IF EXISTS asajasocios; CREATE DATABASE asajasocios CHARACTER SET utf8mb4;"
    $CLI --default-character-set=utf8mb4 asajasocios < "$RAIZ/src/BaseDeDatos/asajasocios.sql"
fi
