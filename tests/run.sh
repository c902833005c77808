#!/usr/bin/env bash
# Installs what is missing, builds, starts what the tests need (MariaDB with a new database of
# db/, a display) and runs the tests under Mono with xunit's console runner.
set -e
cd "$(dirname "$0")/.."
bash scripts/installa.sh
dotnet build tests/Zalsarex.Tests.vbproj -v q -nologo
MARIADB_NUOVO=1 bash stubs/SqlServer/mariadb.sh
# The web-orders stand-in on WSPath's port, serving run/ordiniweb.json (a test writes it); stopped at the end.
python3 stubs/OrdiniWeb/ordiniweb.py 8765 run/ordiniweb.json & trap "kill $! 2>/dev/null || true" EXIT
. scripts/display.sh
export LANG=it_IT.UTF-8 LC_ALL=it_IT.UTF-8 MONO_IOMAP=all
cd tests/bin
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
mono "$runner/xunit.console.exe" Zalsarex.Tests.dll -noshadow -parallel none "$@"
