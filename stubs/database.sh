#!/bin/sh
# Stand-in for the SQL Server that the program's connection strings name: starts MariaDB on this
# machine if it isn't running, and prepares the database sqlspeechasr and the logins the code names.
# A new database gets the schema and data of src/sqlspeechasr.sql; --reset begins again from them.
set -e
here=$(cd "$(dirname "$0")" && pwd)
[ "$(id -u)" = 0 ] || sudo=sudo
if ! $sudo mysqladmin ping >/dev/null 2>&1; then
  $sudo mkdir -p /run/mysqld && $sudo chown mysql:mysql /run/mysqld
  ($sudo mysqld_safe --bind-address=127.0.0.1 >/dev/null 2>&1 &)
  for i in $(seq 60); do $sudo mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
fi
[ "$1" != --reset ] || $sudo mysql -e "DROP DATABASE IF EXISTS sqlspeechasr"
$sudo mysql <<'SQL'
CREATE DATABASE IF NOT EXISTS sqlspeechasr CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'speechasr'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
CREATE USER IF NOT EXISTS '<user>'@'%' IDENTIFIED BY '<password>';
GRANT ALL ON sqlspeechasr.* TO 'speechasr'@'%';
SQL
[ -n "$($sudo mysql -N -e 'SHOW TABLES' sqlspeechasr)" ] || $sudo mysql sqlspeechasr < "$here/../src/sqlspeechasr.sql"
$sudo mysql -e "GRANT INSERT ON sqlspeechasr.users TO '<user>'@'%'"
