#!/usr/bin/env bash
# Starts MariaDB if it is not running, creates the program's account and the databases named
# on the command line, and loads src/schema.sql into each one that has no tables yet.
# Usage: bash setup-db.sh [database ...]   (default: supplyoffice supplyoffice_online)
set -e
cd "$(dirname "$0")"
# The program's SQL was written for a server that ignores the case of table aliases and is not
# in strict mode (it names an alias TT and reads it as tt, and writes '' into integer columns).
cnf=/etc/mysql/mariadb.conf.d/99-supplyoffice.cnf
if [ ! -f "$cnf" ]; then
    printf '[mysqld]\nlower_case_table_names = 1\nsql_mode = NO_ENGINE_SUBSTITUTION\n' > "$cnf"
    mysqladmin shutdown 2>/dev/null || true
    for i in $(seq 1 30); do mysqladmin ping --silent >/dev/null 2>&1 || break; sleep 1; done
fi
if ! mysqladmin ping --silent >/dev/null 2>&1; then
    mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld 2>/dev/null || true
    (service mariadb start || (mysqld_safe >/dev/null 2>&1 &)) >/dev/null 2>&1 || true
    for i in $(seq 1 60); do mysqladmin ping --silent >/dev/null 2>&1 && break; sleep 1; done
fi
[ $# -gt 0 ] || set -- supplyoffice supplyoffice_online
mysql -e "CREATE USER IF NOT EXISTS 'supplyoffice'@'localhost' IDENTIFIED BY 'supplyoffice';
          CREATE USER IF NOT EXISTS 'supplyoffice'@'%' IDENTIFIED BY 'supplyoffice';"
for db in "$@"; do
    mysql -e "CREATE DATABASE IF NOT EXISTS \`$db\` CHARACTER SET utf8mb4;
              GRANT ALL ON \`$db\`.* TO 'supplyoffice'@'localhost';
              GRANT ALL ON \`$db\`.* TO 'supplyoffice'@'%';"
    if [ "$(mysql -N -e "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema='$db'")" = 0 ]; then
        mysql "$db" < src/schema.sql
    fi
done
