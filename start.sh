#!/usr/bin/env bash
# Starts the program on $DISPLAY, with the services it needs.
set -e
cd "$(dirname "$0")"
bash services.sh
mysql < stubs/seed.sql
dotnet build src -nologo -v q
MONO_IOMAP=all exec mono src/bin/Debug/net48/online.exe
