#!/usr/bin/env bash
# Starts MariaDB on this machine if it is not running, then creates the database and its
# user and loads the schema. Database, user and password come from OBTATOR_DB,
# OBTATOR_DB_USER and OBTATOR_DB_PASSWORD (defaults: obtator / obtator / obtator).
set -euo pipefail
cd "$(dirname "$0")"
DB=${OBTATOR_DB:-obtator}
U=${OBTATOR_DB_USER:-obtator}
P=${OBTATOR_DB_PASSWORD:-obtator}
if ! mysqladmin ping --silent 2>/dev/null; then
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld
    (mysqld_safe > /dev/null 2>&1 &)
    for i in $(seq 1 60); do mysqladmin ping --silent 2>/dev/null && break; sleep 1; done
fi
mysql -uroot <<SQL
DROP DATABASE IF EXISTS \`$DB\`;
CREATE DATABASE \`$DB\` CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci;
CREATE USER IF NOT EXISTS '$U'@'localhost' IDENTIFIED BY '$P';
CREATE USER IF NOT EXISTS '$U'@'127.0.0.1' IDENTIFIED BY '$P';
GRANT ALL PRIVILEGES ON \`$DB\`.* TO '$U'@'localhost';
GRANT ALL PRIVILEGES ON \`$DB\`.* TO '$U'@'127.0.0.1';
FLUSH PRIVILEGES;
SQL
for f in schema.sql; do mysql -uroot "$DB" < "$f"; done
