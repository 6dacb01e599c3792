#!/usr/bin/env bash
# Stands in for the main server ("Servidor Principal") that COPIA_SEGURIDAD loads the local data
# from: a second MariaDB server of this machine (same program, own data in /tmp/dtpv-principal),
# bound to 127.0.0.2:3306 with the user dtpv/dtpv. The program reaches it through its setting
# ip_servidor_principal = 127.0.0.2 (the local server stays localhost).
set -e
datos=/tmp/dtpv-principal
sock=$datos/mysqld.sock
if mariadb -S "$sock" -e "select 1" >/dev/null 2>&1; then exit 0; fi
if [ ! -d "$datos/mysql" ]; then
  mkdir -p "$datos"
  mariadb-install-db --user=root --datadir="$datos" --lower-case-table-names=1 --auth-root-authentication-method=socket >/dev/null 2>&1
fi
(setsid mariadbd --no-defaults --user=root --datadir="$datos" --socket="$sock" --pid-file="$datos/mysqld.pid" \
  --bind-address=127.0.0.2 --port=3306 --lower-case-table-names=1 --sql-mode=NO_ENGINE_SUBSTITUTION --skip-log-bin >"$datos/error.log" 2>&1 < /dev/null &)
for i in $(seq 1 60); do mariadb -S "$sock" -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
for h in localhost 127.0.0.1 127.0.0.2; do
  mariadb -S "$sock" -e "CREATE USER IF NOT EXISTS 'dtpv'@'$h' IDENTIFIED BY 'dtpv'; GRANT ALL PRIVILEGES ON *.* TO 'dtpv'@'$h' WITH GRANT OPTION;"
done
