#!/bin/bash
# The test command: starts the stand-ins (database with the test stores, printer queue), builds the tests and runs
# them with xunit.console under Mono and Xvfb.
set -e
cd "$(dirname "$0")/.."
bash stubs/pg-start.sh
bash stubs/cups-start.sh 2>/dev/null
psql -h 127.0.0.1 -p 55432 -U tenpo -d tenpo -q -v ON_ERROR_STOP=1 -f tests/stores.sql
dotnet build tests/FrmTENPOOut.Tests -nologo -v q -clp:ErrorsOnly
cd tests/FrmTENPOOut.Tests/bin/Debug/net48
MONO_IOMAP=all timeout 1200 xvfb-run -a -s '-screen 0 1280x1024x24' \
    sh -c 'openbox >/dev/null 2>&1 & mono xunit.console.exe FrmTENPOOut.Tests.dll -noshadow'
