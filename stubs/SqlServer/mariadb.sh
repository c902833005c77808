#!/bin/bash
# Stands in for the program's SQL Server instance: (re)starts a local MariaDB on 127.0.0.1 with
# sql_mode=MSSQL and lower_case_table_names=1 (installing Debian's mariadb-server when mariadbd is
# missing), then, when the program's database is missing or MARIADB_NUOVO=1, drops and recreates it
# and its user, and loads stubs/SqlServer/*.sql (helpers of the SqlClient stand-in) and db/*.sql,
# in name order; otherwise the database and its data are kept.
# Env: MARIADB_PORT (3307), MARIADB_DIR (<repo>/run/mariadb: data, socket, log), MARIADB_DB (Zalsarex),
# MARIADB_SOCKET (<MARIADB_DIR>/mariadb.sock).
set -euo pipefail

HERE="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
REPO="$(cd "$HERE/../.." && pwd)"
PORT="${MARIADB_PORT:-3307}"
DIR="${MARIADB_DIR:-$REPO/run/mariadb}"
DB="${MARIADB_DB:-Zalsarex}"
SOCK="${MARIADB_SOCKET:-$DIR/mariadb.sock}"
DATA="$DIR/data"
DBUSER=zalsarex
DBPASS=zalsarex

MARIADBD="$(command -v mariadbd || true)"
[ -z "$MARIADBD" ] && [ -x /usr/sbin/mariadbd ] && MARIADBD=/usr/sbin/mariadbd
if [ -z "$MARIADBD" ]; then
  echo "mariadb.sh: installing mariadb-server" >&2
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q >&2
  apt-get install -y -q mariadb-server mariadb-client >&2
  MARIADBD=/usr/sbin/mariadbd
fi

client() { mariadb --protocol=socket --socket="$SOCK" -uroot "$@"; }
alive() { mariadb-admin --protocol=socket --socket="$SOCK" -uroot --connect-timeout=2 ping >/dev/null 2>&1; }

mkdir -p "$DIR"
if ! alive; then
  if [ ! -d "$DATA/mysql" ]; then
    mariadb-install-db --user=root --datadir="$DATA" --lower-case-table-names=1 \
      --auth-root-authentication-method=socket >"$DIR/install.log" 2>&1 \
      || { cat "$DIR/install.log" >&2; exit 1; }
  fi
  rm -f "$SOCK"
  setsid "$MARIADBD" --no-defaults --user=root --datadir="$DATA" --socket="$SOCK" --port="$PORT" \
    --bind-address=127.0.0.1 --lower-case-table-names=1 --sql-mode=MSSQL \
    --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
    --pid-file="$DIR/mariadb.pid" --log-error="$DIR/mariadb.log" </dev/null >/dev/null 2>&1 &
  for _ in $(seq 1 60); do alive && break; sleep 0.5; done
  alive || { echo "mariadb.sh: MariaDB did not start, see $DIR/mariadb.log" >&2; tail -20 "$DIR/mariadb.log" >&2; exit 1; }
fi

if [ "${MARIADB_NUOVO:-0}" != 1 ] && [ -n "$(client -N -e "SHOW DATABASES LIKE '$DB'")" ]; then
  echo "MariaDB ready on 127.0.0.1:$PORT (socket $SOCK), database $DB kept"
  exit 0
fi

client <<SQL
DROP DATABASE IF EXISTS \`$DB\`;
CREATE DATABASE \`$DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS '$DBUSER'@'localhost' IDENTIFIED BY '$DBPASS';
CREATE USER IF NOT EXISTS '$DBUSER'@'%' IDENTIFIED BY '$DBPASS';
GRANT ALL PRIVILEGES ON \`$DB\`.* TO '$DBUSER'@'localhost';
GRANT ALL PRIVILEGES ON \`$DB\`.* TO '$DBUSER'@'%';
FLUSH PRIVILEGES;
SQL

shopt -s nullglob
for f in "$HERE"/*.sql "$REPO"/db/*.sql; do
  client "$DB" <"$f" || { echo "mariadb.sh: loading $f failed" >&2; exit 1; }
done
echo "MariaDB ready on 127.0.0.1:$PORT (socket $SOCK), database $DB"
