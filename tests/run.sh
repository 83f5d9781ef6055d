#!/usr/bin/env bash
# Builds and runs the tests under Mono on a new Xvfb display with a window manager (openbox), with
# the services they need.
set -e
cd "$(dirname "$0")/.."
bash services.sh
dotnet build tests -nologo -v q
MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox >/dev/null 2>&1 & sleep 1; mono tests/bin/Debug/net48/online.Tests.exe'
