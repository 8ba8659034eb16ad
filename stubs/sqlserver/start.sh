#!/bin/bash
# Stands in for the SQL Server the program connects to: starts MariaDB (Debian's mariadb-server, set up by
# my.cnf beside this script) on 127.0.0.1 when it is not running, and creates DATABASE from the base schema
# in src/Database (version 0) when that database is missing, with a new resource folder (the option
# resource_path, which a site sets up with its database) in the data folder's resources/. The program's own
# updater (frmDBUpdate) then brings it to the current version.
#
# Usage: stubs/sqlserver/start.sh [--fresh] [DATABASE]
#   --fresh   drop DATABASE first, so that it is made anew from src/Database
# Environment:
#   BRATENO_SQL_DATA   data folder (default /tmp/brateno-sqlserver)
#   BRATENO_SQL_PORT   TCP port on 127.0.0.1 (default 1433); stubs/Data reads the same variable
set -e
# mariadbd lives in /usr/sbin, which a plain user's PATH may lack.
export PATH="$PATH:/usr/sbin:/sbin"

here=$(cd "$(dirname "$0")" && pwd)
schema=$(cd "$here/../../src/Database" && pwd)
data=${BRATENO_SQL_DATA:-/tmp/brateno-sqlserver}
port=${BRATENO_SQL_PORT:-1433}
sock="$data/mariadb.sock"

fresh=0
if [ "$1" = "--fresh" ]; then fresh=1; shift; fi
database=$1

mkdir -p "$data"
# One caller at a time: tests start the server and make their databases in parallel.
exec 9>"$data/start.lock"
flock 9

client=(mariadb --no-defaults --protocol=socket --socket="$sock" -uroot)

if ! "${client[@]}" -e "SELECT 1" >/dev/null 2>&1; then
    # mariadbd will not run as root: it takes the mysql account then, which must own the data folder.
    runas=()
    if [ "$(id -u)" = 0 ]; then runas=(--user=mysql); fi
    if [ ! -d "$data/db/mysql" ]; then
        mkdir -p "$data/db"
        if [ "$(id -u)" = 0 ]; then chown mysql:mysql "$data/db"; fi
        mariadb-install-db --defaults-file="$here/my.cnf" "${runas[@]}" --datadir="$data/db" \
            --auth-root-authentication-method=normal --skip-test-db >"$data/install.log" 2>&1 \
            || { cat "$data/install.log" >&2; exit 1; }
    fi
    if [ "$(id -u)" = 0 ]; then chown mysql:mysql "$data"; fi
    setsid mariadbd --defaults-file="$here/my.cnf" "${runas[@]}" --datadir="$data/db" --socket="$sock" \
        --port="$port" --pid-file="$data/mariadb.pid" --log-error="$data/mariadb.log" \
        </dev/null >/dev/null 2>&1 9>&- &
    for i in $(seq 1 60); do
        if "${client[@]}" -e "SELECT 1" >/dev/null 2>&1; then break; fi
        sleep 0.5
    done
    if ! "${client[@]}" -e "SELECT 1" >/dev/null 2>&1; then
        echo "MariaDB did not start; see $data/mariadb.log" >&2
        tail -n 20 "$data/mariadb.log" >&2 || true
        exit 1
    fi
fi

if [ -n "$database" ]; then
    # lower_case_table_names=1 keeps database names in lower case.
    name=$(printf '%s' "$database" | tr '[:upper:]' '[:lower:]')
    quoted="\`${name//\`/\`\`}\`"
    if [ $fresh = 1 ]; then "${client[@]}" -e "DROP DATABASE IF EXISTS $quoted"; fi
    found=$("${client[@]}" -N -e "SELECT COUNT(*) FROM information_schema.SCHEMATA WHERE SCHEMA_NAME = '${name//\'/\'\'}'")
    if [ "$found" = 0 ]; then
        "${client[@]}" -e "CREATE DATABASE $quoted"
        # The folder is named after the database, with no / or . that could lead out of resources/.
        resources="$(cd "$data" && pwd)/resources/${name//[\/.]/_}"
        rm -rf "$resources"
        mkdir -p "$resources"
        if ! { cat "$schema/tables.sql" "$schema/rows.sql"
               echo "INSERT INTO [Options] ([OptionKey], [OptionValue]) VALUES ('resource_path', '${resources//\'/\'\'}');"
             } | "${client[@]}" "$name"; then
            "${client[@]}" -e "DROP DATABASE IF EXISTS $quoted"
            echo "Could not create $database from $schema" >&2
            exit 1
        fi
    fi
fi
