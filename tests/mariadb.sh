#!/usr/bin/env bash
# A MariaDB server of the test run's own, for the code that reaches "My Sql" through ODBC.
#   bash tests/mariadb.sh start   registers the ODBC driver under the name the code uses, starts the
#                                 server on 127.0.0.1 (data, socket and logs under out/mariadb), and
#                                 makes the test database and user; does nothing that is done already
#   bash tests/mariadb.sh stop    stops that server
# Needs Debian's mariadb-server, odbc-mariadb and unixodbc. Port, database, user and password are
# EBIO_MYSQL_PORT, EBIO_MYSQL_DATABASE, EBIO_MYSQL_USER and EBIO_MYSQL_PASSWORD, by default the
# fixed test values below, which the tests use too.
set -euo pipefail
cd "$(dirname "$0")/.."
port=${EBIO_MYSQL_PORT:-33061}
database=${EBIO_MYSQL_DATABASE:-ebiotest}
user=${EBIO_MYSQL_USER:-ebio}
password=${EBIO_MYSQL_PASSWORD:-ebio-test}
folder=$PWD/out/mariadb
socket=$folder/mysqld.sock
driver="MySQL ODBC 5.1 Driver"

running() {
    [ -f "$folder/mysqld.pid" ] && kill -0 "$(cat "$folder/mysqld.pid")" 2>/dev/null
}

case "${1:-}" in
start)
    mkdir -p "$folder"
    if ! odbcinst -q -d -n "$driver" >/dev/null 2>&1; then
        library=$(dpkg -L odbc-mariadb | grep '/libmaodbc\.so$' | head -n 1)
        printf '[%s]\nDescription=MariaDB Connector/ODBC\nDriver=%s\n' "$driver" "$library" > "$folder.odbcinst"
        odbcinst -i -d -f "$folder.odbcinst" >/dev/null
        rm -f "$folder.odbcinst"
    fi
    if [ ! -d "$folder/data/mysql" ]; then
        mariadb-install-db --no-defaults --datadir="$folder/data" --user="$(id -un)" \
            --auth-root-authentication-method=normal --skip-test-db > "$folder/install.log" 2>&1
    fi
    if ! running; then
        mariadbd --no-defaults --datadir="$folder/data" --socket="$socket" --port="$port" \
            --bind-address=127.0.0.1 --pid-file="$folder/mysqld.pid" --log-error="$folder/error.log" \
            --user="$(id -un)" > /dev/null 2>&1 &
        for _ in $(seq 1 60); do
            mariadb-admin --no-defaults --socket="$socket" -uroot ping >/dev/null 2>&1 && break
            sleep 0.5
        done
    fi
    mariadb --no-defaults --socket="$socket" -uroot -e "
        CREATE DATABASE IF NOT EXISTS \`$database\`;
        CREATE USER IF NOT EXISTS '$user'@'%' IDENTIFIED BY '$password';
        GRANT ALL ON \`$database\`.* TO '$user'@'%';"
    ;;
stop)
    if running; then
        pid=$(cat "$folder/mysqld.pid")
        kill "$pid"
        while kill -0 "$pid" 2>/dev/null; do sleep 0.2; done
    fi
    ;;
*)
    echo "usage: $0 start|stop" >&2
    exit 2
    ;;
esac
