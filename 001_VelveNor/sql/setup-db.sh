#!/bin/bash
# Sets up MariaDB (Debian's mariadb-server) for VelveNor on a fresh machine and loads BS_PRO2.sql:
# - lower_case_table_names=1, since the code spells one table in several cases; it is read when the
#   data folder is made, so a data folder made without it is made again (its data is lost);
# - a lax sql_mode, as the MySQL 5.x the code was written for ('' into number and date columns);
# - root logs in with a password on 127.0.0.1 (My.Settings: servidor, password, usuario_principal).
# Run as root. The password is DB_PASS, by default empty, as My.Settings.password is.
set -e
cd "$(dirname "$0")"
PASS="${DB_PASS-}"
DATA=/var/lib/mysql
printf '[mysqld]\nlower_case_table_names = 1\nsql_mode = NO_ENGINE_SUBSTITUTION\n' > /etc/mysql/mariadb.conf.d/99-velvenor.cnf
if [ ! -f "$DATA/velvenor-lower-case-1" ]; then
  service mariadb stop >/dev/null 2>&1 || true
  rm -rf "${DATA:?}"/*
  mariadb-install-db --user=mysql --datadir="$DATA" >/dev/null
  touch "$DATA/velvenor-lower-case-1"
fi
mariadb-admin ping >/dev/null 2>&1 || service mariadb start
mariadb -e "ALTER USER root@localhost IDENTIFIED VIA unix_socket OR mysql_native_password USING PASSWORD('$PASS');
CREATE USER IF NOT EXISTS root@'127.0.0.1' IDENTIFIED BY '$PASS';
GRANT ALL PRIVILEGES ON *.* TO root@'127.0.0.1' WITH GRANT OPTION;"
mariadb < BS_PRO2.sql
mariadb -h 127.0.0.1 -P 3306 -u root --password="$PASS" -e "SELECT COUNT(*) AS tablas_BS_PRO2 FROM information_schema.tables WHERE table_schema = 'bs_pro2'"
