#!/usr/bin/env bash
# Starts what the program and its tests need on this machine: a display (Xvfb :99) and MariaDB
# with the user dtpv/dtpv (all privileges, on localhost) and the database D_TPV made from the
# program's schema (001_DTPV/src/sql/dtpv.sql). Safe to run again.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
if ! pgrep -x Xvfb >/dev/null; then (Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &); sleep 1; fi
if ! mariadb -e "select 1" >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql:mysql /run/mysqld 2>/dev/null || true
  (mariadbd-safe >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mariadb -e "select 1" >/dev/null 2>&1 && break; sleep 0.5; done
fi
mariadb -e "CREATE USER IF NOT EXISTS 'dtpv'@'localhost' IDENTIFIED BY 'dtpv';
CREATE USER IF NOT EXISTS 'dtpv'@'127.0.0.1' IDENTIFIED BY 'dtpv';
GRANT ALL PRIVILEGES ON *.* TO 'dtpv'@'localhost' WITH GRANT OPTION;
GRANT ALL PRIVILEGES ON *.* TO 'dtpv'@'127.0.0.1' WITH GRANT OPTION;
CREATE DATABASE IF NOT EXISTS D_TPV DEFAULT CHARACTER SET utf8;"
mariadb D_TPV < "$here/001_DTPV/src/sql/dtpv.sql"
