#!/usr/bin/env bash
# Starts a throwaway MariaDB on 127.0.0.1:3306 as Windows MySQL behaves (table names not case
# sensitive), with root's password $VELTEVIK_DB_PASS. Data lives in $DBDIR (default /tmp/veltevik-db).
set -eu
DBDIR=${DBDIR:-/tmp/veltevik-db}
PASS=${VELTEVIK_DB_PASS:-veltevik}
SOCK=$DBDIR/mysqld.sock
if [ -S "$SOCK" ] && mariadb-admin -S "$SOCK" -uroot -p"$PASS" ping >/dev/null 2>&1; then exit 0; fi
rm -rf "$DBDIR"; mkdir -p "$DBDIR"
mariadb-install-db --user=root --datadir="$DBDIR/data" --lower-case-table-names=1 >"$DBDIR/install.log" 2>&1
nohup mariadbd --user=root --datadir="$DBDIR/data" --socket="$SOCK" --bind-address=127.0.0.1 --port=3306 \
  --lower-case-table-names=1 >"$DBDIR/server.log" 2>&1 &
for i in $(seq 1 60); do mariadb-admin -S "$SOCK" ping >/dev/null 2>&1 && break; sleep 1; done
mariadb -S "$SOCK" -uroot -e "ALTER USER root@localhost IDENTIFIED VIA mysql_native_password USING PASSWORD('$PASS'); FLUSH PRIVILEGES;"
echo "mariadb: up on 127.0.0.1:3306 (root / \$VELTEVIK_DB_PASS)"
