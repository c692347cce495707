#!/usr/bin/env bash
# Installs and starts MariaDB on 127.0.0.1:3306, with table names case-insensitive (the code
# writes PatientMaster and patientmaster alike), and creates the program's database user.
# Usage: scripts/db.sh [DBNAME]  - with DBNAME, (re)creates that database from db/schema.sql and
# points its image and report folder settings at this checkout's RenleTia/Imgs (iTextSharp
# loads images from absolute paths only).
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
if ! command -v mysqld >/dev/null; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mariadb-server
fi
cnf=/etc/mysql/mariadb.conf.d/99-renletia.cnf
if [ ! -f $cnf ]; then
  printf '[mysqld]\nlower_case_table_names=1\nbind-address=127.0.0.1\nport=3306\nsql_mode=\n' > $cnf
  service mariadb stop >/dev/null 2>&1 || true
fi
mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
for h in localhost 127.0.0.1; do
  mysql -uroot -e "CREATE USER IF NOT EXISTS 'hmis'@'$h' IDENTIFIED BY 'hmis'; GRANT ALL PRIVILEGES ON *.* TO 'hmis'@'$h';"
done
if [ -n "$1" ]; then
  mysql -uroot -e "DROP DATABASE IF EXISTS \`$1\`; CREATE DATABASE \`$1\`;"
  mysql -uroot "$1" < "$here/RenleTia/db/schema.sql"
  imgs="$here/RenleTia/Imgs/"
  mysql -uroot "$1" -e "UPDATE ipddefaultvalues SET ImgFolderPath=REPLACE(ImgFolderPath,'Imgs/','$imgs'),
    logopath=REPLACE(logopath,'Imgs/','$imgs'), logopath1=REPLACE(logopath1,'Imgs/','$imgs'), WaterMarkPath=REPLACE(WaterMarkPath,'Imgs/','$imgs')"
fi
