#!/bin/bash
# H1003KT: starts MariaDB when it is not running, creates and loads the database when it is
# missing (schema from src/DB, sample data from stubs/), builds, and runs the program under Mono.
#   bash start.sh          start the program
#   bash start.sh --db     only make sure the database is up and loaded
#   bash start.sh --reload reload schema and sample data, then start
set -e
cd "$(dirname "$0")"

if ! mysqladmin ping -uroot --silent >/dev/null 2>&1; then
  service mariadb start >/dev/null || service mysql start >/dev/null
fi

if [[ " $* " == *" --reload "* ]] || ! mysql -uroot -e "SELECT 1 FROM h1003kt.KMF LIMIT 1" >/dev/null 2>&1; then
  mysql -uroot -e "CREATE DATABASE IF NOT EXISTS h1003kt CHARACTER SET utf8mb4;
    CREATE USER IF NOT EXISTS 'h1003kt'@'localhost' IDENTIFIED BY 'h1003kt';
    GRANT ALL ON h1003kt.* TO 'h1003kt'@'localhost';"
  mysql -uroot --default-character-set=utf8mb4 h1003kt < src/DB/H1003KT_schema.sql
  mysql -uroot --default-character-set=utf8mb4 h1003kt < stubs/sample_data.sql
fi
[[ " $* " == *" --db "* ]] && exit 0

dotnet build src/H1003KT.vbproj -c Release -o build/bin -v q -nologo
cd build/bin
LANG=ja_JP.UTF-8 MONO_IOMAP=all exec mono H1003KT.exe
