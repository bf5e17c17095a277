#!/bin/bash
# Starts MariaDB on this machine and (re)builds database `asset` from db/*.sql (idempotent; run as root or via sudo).
set -e
[ "$(id -u)" -eq 0 ] || exec sudo bash "$0" "$@"
DB_DIR=$(cd "$(dirname "$0")" && pwd)
DATADIR=/var/lib/mysql
MARK=$DATADIR/.lower_case_table_names_1

# lower_case_table_names=1 (the AR001/AR002 SQL mixes alias case); it only holds for a data folder made with it.
cat > /etc/mysql/mariadb.conf.d/70-asset.cnf <<'EOF'
[mysqld]
lower_case_table_names = 1
EOF

if mysqladmin ping >/dev/null 2>&1 && [ ! -f "$MARK" ]; then
    if [ "$(mysql -N -e 'SELECT @@lower_case_table_names')" = "1" ]; then touch "$MARK"; else mysqladmin shutdown; fi
fi
if ! mysqladmin ping >/dev/null 2>&1; then
    if [ ! -f "$MARK" ]; then
        # data folder missing or made without lower_case_table_names=1: keep the old one aside and make a new one
        [ -d "$DATADIR" ] && mv "$DATADIR" "$DATADIR.old.$(date +%Y%m%d%H%M%S)"
        mariadb-install-db --user=mysql --datadir="$DATADIR" >/dev/null
        touch "$MARK"
    fi
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
    setsid nohup mysqld_safe --user=mysql >/dev/null 2>&1 < /dev/null &
    for i in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
    mysqladmin ping >/dev/null
fi

mysql <<'EOF'
DROP DATABASE IF EXISTS asset;
CREATE DATABASE asset CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS 'asset'@'localhost' IDENTIFIED BY 'YOUR_PASSWORD';
CREATE USER IF NOT EXISTS 'asset'@'127.0.0.1' IDENTIFIED BY 'YOUR_PASSWORD';
ALTER USER 'asset'@'localhost' IDENTIFIED BY 'YOUR_PASSWORD';
ALTER USER 'asset'@'127.0.0.1' IDENTIFIED BY 'YOUR_PASSWORD';
GRANT ALL PRIVILEGES ON asset.* TO 'asset'@'localhost';
GRANT ALL PRIVILEGES ON asset.* TO 'asset'@'127.0.0.1';
EOF
for f in $(cd "$DB_DIR" && LC_ALL=C ls *.sql); do
    mysql asset < "$DB_DIR/$f" || { echo "start.sh: $f failed" >&2; exit 1; }
done
echo "MariaDB is up; database asset loaded."
