#!/usr/bin/env bash
# Starts what the program needs on this machine: MariaDB with the schema of src/schema.sql, and the
# SQL Server stand-in of stubs/ on the port that stubs/App.config names.
set -e
cd "$(dirname "$0")"
mysqladmin ping >/dev/null 2>&1 || service mariadb start >/dev/null
mysql < src/schema.sql
mysql < stubs/account.sql
port=$(grep -o 'key="Port" value="[0-9]*"' stubs/App.config | grep -o '[0-9][0-9]*')
if ! (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null; then
  dotnet build stubs -nologo -v q
  nohup mono stubs/bin/Debug/net48/SqlServerStub.exe > /tmp/sqlserver-stub.log 2>&1 &
  for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
fi
