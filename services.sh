#!/usr/bin/env bash
# Starts what the program needs on this machine: MariaDB with the schema of src/schema.sql.
set -e
cd "$(dirname "$0")"
mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
mysql < src/schema.sql
