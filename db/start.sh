#!/bin/bash
# Starts a private MariaDB on 127.0.0.1:3306 with its data in $DB_DIR (default /tmp/lannenex-db),
# creates the account lannenex (password as written in src/ClassConexion.vb) and loads
# schema.sql, routines.sql and seed.sql beside this script. Run again: the server is reused if it
# is up, and both databases are recreated. Needs the mariadb-server package (its service may stay
# stopped). DB_PORT changes the port.
set -e
here=$(cd "$(dirname "$0")" && pwd)
DB_DIR=${DB_DIR:-/tmp/lannenex-db}
DB_PORT=${DB_PORT:-3306}
sock=$DB_DIR/mysqld.sock
me=$(id -un)
pw=$(sed -n 's/.*User ID=lannenex;Password=\([^;]*\);.*/\1/p' "$here/../src/ClassConexion.vb" | head -1)
pw=${pw:-<password>}
PATH=$PATH:/usr/sbin:/usr/local/sbin
client() { mariadb --no-defaults -S "$sock" -u "$me" "$@"; }

mkdir -p "$DB_DIR"
if ! client -e 'select 1' >/dev/null 2>&1; then
  if [ ! -d "$DB_DIR/data/mysql" ]; then
    rm -rf "$DB_DIR/data"
    mariadb-install-db --no-defaults --user="$me" --datadir="$DB_DIR/data" --lower-case-table-names=1 \
      --auth-root-authentication-method=socket --skip-test-db >"$DB_DIR/install.log" 2>&1 \
      || { cat "$DB_DIR/install.log"; exit 1; }
  fi
  setsid mariadbd --no-defaults --user="$me" --datadir="$DB_DIR/data" --socket="$sock" --pid-file="$DB_DIR/mysqld.pid" \
    --port="$DB_PORT" --bind-address=127.0.0.1 --log-error="$DB_DIR/error.log" --lower-case-table-names=1 \
    --sql-mode=NO_ENGINE_SUBSTITUTION --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
    --max-allowed-packet=64M --innodb-buffer-pool-size=128M --innodb-flush-log-at-trx-commit=2 \
    --log-bin-trust-function-creators=1 --skip-log-bin >/dev/null 2>&1 &
  for i in $(seq 60); do
    client -e 'select 1' >/dev/null 2>&1 && break
    sleep 1
  done
  client -e 'select 1' >/dev/null || { tail -20 "$DB_DIR/error.log"; exit 1; }
fi

client <<SQL
DELETE FROM mysql.global_priv WHERE User='';
FLUSH PRIVILEGES;
CREATE USER IF NOT EXISTS 'lannenex'@'localhost' IDENTIFIED BY '$pw';
CREATE USER IF NOT EXISTS 'lannenex'@'%' IDENTIFIED BY '$pw';
ALTER USER 'lannenex'@'localhost' IDENTIFIED BY '$pw';
ALTER USER 'lannenex'@'%' IDENTIFIED BY '$pw';
GRANT ALL ON lannenexadministrativo.* TO 'lannenex'@'localhost', 'lannenex'@'%';
GRANT ALL ON lannenex.* TO 'lannenex'@'localhost', 'lannenex'@'%';
SQL
for f in schema routines seed; do
  client < "$here/$f.sql" || { echo "db/start.sh: loading $f.sql failed" >&2; exit 1; }
done
echo "MariaDB on 127.0.0.1:$DB_PORT (data in $DB_DIR): lannenexadministrativo and lannenex loaded"
