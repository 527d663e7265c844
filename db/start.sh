#!/bin/bash
# Starts MariaDB on 127.0.0.1:3306 if it isn't running (data in $WELTEVIK_DB_DATA, default /tmp/weltevik-db),
# creates the database weltevik and its account weltevik/weltevik, and loads db/*.sql in name order.
set -e
cd "$(dirname "$0")"
DATA=${WELTEVIK_DB_DATA:-/tmp/weltevik-db}
if ! mariadb-admin --protocol=tcp -h127.0.0.1 -uroot ping >/dev/null 2>&1 \
   && ! mariadb-admin --protocol=tcp -h127.0.0.1 -uweltevik -pweltevik ping >/dev/null 2>&1; then
  if [ ! -d "$DATA/mysql" ]; then
    mkdir -p "$DATA"
    mariadb-install-db --user=root --datadir="$DATA" --auth-root-authentication-method=normal >/dev/null
  fi
  (mariadbd --user=root --datadir="$DATA" --socket="$DATA/sock" --port=3306 --bind-address=127.0.0.1 \
     --lower-case-table-names=1 --log-error="$DATA/err.log" >/dev/null 2>&1 &)
  for i in $(seq 1 60); do
    mariadb-admin --protocol=tcp -h127.0.0.1 -uroot ping >/dev/null 2>&1 && break
    sleep 1
  done
fi
ROOT="mariadb --protocol=tcp -h127.0.0.1 -uroot"
$ROOT -e "CREATE DATABASE IF NOT EXISTS weltevik;
  CREATE USER IF NOT EXISTS 'weltevik'@'localhost' IDENTIFIED BY 'weltevik';
  CREATE USER IF NOT EXISTS 'weltevik'@'127.0.0.1' IDENTIFIED BY 'weltevik';
  GRANT ALL ON *.* TO 'weltevik'@'localhost';
  GRANT ALL ON *.* TO 'weltevik'@'127.0.0.1';"
for f in *.sql; do
  $ROOT weltevik < "$f"
done
