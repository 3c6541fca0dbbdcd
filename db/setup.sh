#!/usr/bin/env bash
# Applies db/calvino.cnf, starts MariaDB if it is not running, creates the databases (calvino and
# tinchi) and the TCP user, and loads every db/*.sql file in name order into calvino.
# Run as root. Dropping and creating the databases anew makes each run start from empty tables.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
conf=/etc/mysql/mariadb.conf.d/99-calvino.cnf
if ! cmp -s "$here/calvino.cnf" "$conf"; then
  cp "$here/calvino.cnf" "$conf"
  if pgrep -x mariadbd >/dev/null || pgrep -x mysqld >/dev/null; then
    mysqladmin shutdown || true
    sleep 2
  fi
  # lower_case_table_names can only be set on an empty data directory.
  if [ -d /var/lib/mysql/mysql ] && [ ! -f /var/lib/mysql/.calvino ]; then
    rm -rf /var/lib/mysql/*
  fi
fi
if [ ! -d /var/lib/mysql/mysql ]; then
  mariadb-install-db --user=mysql --datadir=/var/lib/mysql >/dev/null
  touch /var/lib/mysql/.calvino
fi
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
  (mysqld_safe >/dev/null 2>&1 &)
  for _ in $(seq 1 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
mariadb <<SQL
DROP DATABASE IF EXISTS calvino;
DROP DATABASE IF EXISTS tinchi;
CREATE DATABASE calvino CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;
CREATE DATABASE tinchi CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci;
CREATE USER IF NOT EXISTS 'calvino'@'127.0.0.1' IDENTIFIED BY 'calvino';
CREATE USER IF NOT EXISTS 'calvino'@'localhost' IDENTIFIED BY 'calvino';
GRANT ALL PRIVILEGES ON calvino.* TO 'calvino'@'127.0.0.1', 'calvino'@'localhost';
GRANT ALL PRIVILEGES ON tinchi.* TO 'calvino'@'127.0.0.1', 'calvino'@'localhost';
FLUSH PRIVILEGES;
SQL
for f in "$here"/*.sql; do
  [ -e "$f" ] || continue
  mariadb calvino < "$f"
done
echo "database ready"
