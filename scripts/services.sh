#!/usr/bin/env bash
# Starts what the program and its tests need on this machine: a display (Xvfb :99) and MariaDB
# with the user dtpv/dtpv (all privileges, on localhost) and the database D_TPV made from the
# program's schema (001_DTPV/src/sql/dtpv.sql); CUPS with the PDF printer "PDF" as the default
# (printed pages land as PDF files in ~/PDF); a local SMTP sink on 127.0.0.1:2525 (Debian's
# aiosmtpd, mail kept in /tmp/dtpv-correo); then each stand-in's stubs/*/start.sh. Safe to run again.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
if ! pgrep -f "Xvfb :99" >/dev/null; then (setsid Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 < /dev/null &); sleep 1; fi
# The program names one table in several letter cases (as on Windows): names are case-insensitive;
# and it was written for the non-strict SQL mode of the MySQL of its time (values are cut, not refused).
cnf=/etc/mysql/mariadb.conf.d/99-dtpv.cnf
want='[mysqld]\nlower_case_table_names=1\nmax_connections=1000\nsql_mode=NO_ENGINE_SUBSTITUTION\n'
if [ "$(cat "$cnf" 2>/dev/null)" != "$(printf "$want")" ]; then
  printf "$want" > "$cnf"
  if mariadb -e "select 1" >/dev/null 2>&1; then mariadb-admin shutdown; sleep 2; fi
fi
if ! mariadb -e "select 1" >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld 2>/dev/null || true
  (setsid mariadbd-safe >/dev/null 2>&1 < /dev/null &)
  for i in $(seq 1 60); do mariadb -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
fi
mariadb -e "CREATE USER IF NOT EXISTS 'dtpv'@'localhost' IDENTIFIED BY 'dtpv';
CREATE USER IF NOT EXISTS 'dtpv'@'127.0.0.1' IDENTIFIED BY 'dtpv';
GRANT ALL PRIVILEGES ON *.* TO 'dtpv'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO 'dtpv'@'127.0.0.1' WITH GRANT OPTION;
CREATE DATABASE IF NOT EXISTS D_TPV DEFAULT CHARACTER SET utf8;"
mariadb D_TPV < "$here/001_DTPV/src/sql/dtpv.sql"
if ! pgrep -x cupsd >/dev/null; then cupsd; sleep 1; fi
if ! lpstat -p PDF >/dev/null 2>&1; then
  lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd && lpadmin -d PDF
fi
if ! pgrep -f "aiosmtpd.*2525" >/dev/null; then
  mkdir -p /tmp/dtpv-correo/cur /tmp/dtpv-correo/new /tmp/dtpv-correo/tmp
  (setsid /usr/bin/python3 -m aiosmtpd -n -l 127.0.0.1:2525 -c aiosmtpd.handlers.Mailbox /tmp/dtpv-correo >/dev/null 2>&1 &)
fi
# The folder for the fingerprint reader's database (datcon's "Ruta Compartida BD Huellas").
mkdir -p /tmp/dtpv-huellas
for s in "$here"/stubs/*/start.sh; do [ -f "$s" ] && bash "$s"; done
exit 0
