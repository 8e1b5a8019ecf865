#!/usr/bin/env bash
# Stand-in for the store system's Oracle server: a MariaDB server of its own (data folder under
# .run/, 127.0.0.1, port 13306, lower_case_table_names=1, sql_mode ORACLE) holding schema MATE as
# it stands before the upgrade (mate_schema.sql).
#   mate-db.sh start   make the data folder if needed, start the server, load the schema
#   mate-db.sh reset   load the schema again: the database as it stands before the upgrade
#   mate-db.sh stop    stop the server that start started
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
run=${MATE_DB_RUN:-$(cd "$here/../.." && pwd)/.run/mariadb}
port=${MATE_DB_PORT:-13306}
sock="$run/mysqld.sock"
client=(mariadb --no-defaults -uroot --socket="$sock")

load() { "${client[@]}" < "$here/mate_schema.sql"; }

case "${1:-start}" in
  start)
    if mariadb-admin --no-defaults -uroot --socket="$sock" ping >/dev/null 2>&1; then load; exit 0; fi
    mkdir -p "$run"
    if [ ! -d "$run/data/mysql" ]; then
      mariadb-install-db --no-defaults --user=root --datadir="$run/data" \
        --auth-root-authentication-method=socket --skip-test-db >"$run/install.log" 2>&1
    fi
    mariadbd --no-defaults --user=root --datadir="$run/data" --socket="$sock" --pid-file="$run/mysqld.pid" \
      --port="$port" --bind-address=127.0.0.1 --lower-case-table-names=1 --sql-mode=ORACLE \
      --character-set-server=utf8mb4 --collation-server=utf8mb4_bin --skip-log-bin >"$run/server.log" 2>&1 &
    for _ in $(seq 1 60); do
      mariadb-admin --no-defaults -uroot --socket="$sock" ping >/dev/null 2>&1 && break
      sleep 1
    done
    mariadb-admin --no-defaults -uroot --socket="$sock" ping >/dev/null
    load ;;
  reset) load ;;
  stop)
    mariadb-admin --no-defaults -uroot --socket="$sock" shutdown 2>/dev/null || true ;;
  *) echo "usage: $0 start|reset|stop" >&2; exit 2 ;;
esac
