#!/usr/bin/env bash
# Stand-in for the Oracle server: Debian's MariaDB on this machine (localhost:3306) in
# sql_mode=ORACLE, which takes the NUMBER and VARCHAR2 types, NVL and SYOHNSEQ_888.nextval.
# Each run creates the database SYOHN afresh from src/schema.sql, so every run starts from empty
# tables. Connect with the SYOHN_DB setting (see README.md).
set -euo pipefail
cd "$(dirname "$0")/.."

if [ ! -x /usr/sbin/mariadbd ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y mariadb-server
fi
if ! mariadb-admin ping >/dev/null 2>&1; then
  service mariadb start
fi

mariadb <<'SQL'
SET GLOBAL sql_mode = 'ORACLE';
DROP DATABASE IF EXISTS SYOHN;
CREATE DATABASE SYOHN CHARACTER SET utf8mb4 COLLATE utf8mb4_bin;
CREATE OR REPLACE USER 'syohn'@'localhost' IDENTIFIED BY 'syohn';
CREATE OR REPLACE USER 'syohn'@'127.0.0.1' IDENTIFIED BY 'syohn';
GRANT ALL ON SYOHN.* TO 'syohn'@'localhost', 'syohn'@'127.0.0.1';
SQL
mariadb SYOHN < src/schema.sql
echo "stand-in Oracle server ready: database SYOHN on localhost:3306"
