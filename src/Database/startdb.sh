#!/usr/bin/env bash
# Brings up the program's MariaDB: startdb.sh FOLDER
# - creates a data folder FOLDER/data with mariadb-install-db if there is none,
# - starts mariadbd on 127.0.0.1:3306 (the port the program's code fixes) with its socket, pid and log
#   in FOLDER, unless something already listens on 3306,
# - creates the database norsator from schema.sql and data.sql (next to this script) if it is absent,
#   and the user norsator (password norsator) with all rights on it and on test databases ns_*.
# Safe to run again: each step is skipped when already done.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:?usage: startdb.sh FOLDER}
mkdir -p "$dir"
dir=$(cd "$dir" && pwd)
sock="$dir/mysqld.sock"
me=$(id -un)

listening() { (exec 3<>/dev/tcp/127.0.0.1/3306) 2>/dev/null; }

if ! listening; then
  if [ ! -d "$dir/data/mysql" ]; then
    mariadb-install-db --no-defaults --user="$me" --datadir="$dir/data" \
      --auth-root-authentication-method=socket --skip-test-db --lower-case-table-names=1 \
      >"$dir/install.log" 2>&1 || { echo "mariadb-install-db failed, see $dir/install.log" >&2; exit 1; }
  fi
  # Table names are compared without case, as on the Windows servers the program was written for.
  nohup mariadbd --no-defaults --user="$me" --datadir="$dir/data" --socket="$sock" \
    --bind-address=127.0.0.1 --port=3306 --pid-file="$dir/mariadbd.pid" --log-error="$dir/mariadbd.err" \
    --lower-case-table-names=1 --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci \
    >/dev/null 2>&1 &
  for _ in $(seq 60); do
    listening && [ -S "$sock" ] && break
    sleep 0.5
  done
  listening || { echo "mariadbd did not start, see $dir/mariadbd.err" >&2; exit 1; }
fi

# Nothing more to do when the program's user already reads the program's database.
if mariadb --no-defaults -h127.0.0.1 -P3306 -unorsator -pnorsator -e "SELECT 1 FROM norsator.Docno LIMIT 1" >/dev/null 2>&1; then
  echo "MariaDB ready on 127.0.0.1:3306 (database norsator, user norsator)"
  exit 0
fi

# Administrator: the account mariadb-install-db made for this OS user over our socket, else root.
if [ -S "$sock" ]; then admin=(mariadb --no-defaults -u"$me" --socket="$sock"); else admin=(mariadb -uroot); fi

if [ -z "$("${admin[@]}" -N -e "SHOW DATABASES LIKE 'norsator'")" ]; then
  "${admin[@]}" -e "CREATE DATABASE norsator CHARACTER SET utf8mb4 COLLATE utf8mb4_general_ci"
  "${admin[@]}" norsator <"$here/schema.sql"
  "${admin[@]}" norsator <"$here/data.sql"
fi

for h in localhost 127.0.0.1; do
  "${admin[@]}" -e "CREATE USER IF NOT EXISTS 'norsator'@'$h' IDENTIFIED BY 'norsator';
    GRANT ALL PRIVILEGES ON norsator.* TO 'norsator'@'$h';
    GRANT ALL PRIVILEGES ON \`ns\\_%\`.* TO 'norsator'@'$h';"
done
echo "MariaDB ready on 127.0.0.1:3306 (database norsator, user norsator)"
