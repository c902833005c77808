#!/usr/bin/env bash
# Installs what is missing, builds, starts what the tests need (MariaDB with a new database of
# db/, a display) and runs the tests under Mono with xunit's console runner, class by class.
set -e
cd "$(dirname "$0")/.."
bash scripts/installa.sh
dotnet build tests/Zalsarex.Tests.vbproj -v q -nologo
. scripts/display.sh
export LANG=it_IT.UTF-8 LC_ALL=it_IT.UTF-8 MONO_IOMAP=all
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)
# The web-orders stand-in on WSPath's port, serving run/ordiniweb.json (a test writes it); stopped at the end.
python3 stubs/OrdiniWeb/ordiniweb.py 8765 run/ordiniweb.json & trap "kill $! 2>/dev/null || true" EXIT
# Each test class runs in a program of its own, on a new database of db/, as a user starts it.
esito=0
for f in tests/*Test.vb; do
  classe=$(basename "$f" .vb)
  MARIADB_NUOVO=1 bash stubs/SqlServer/mariadb.sh >/dev/null
  (cd tests/bin && timeout 900 mono "$runner/xunit.console.exe" Zalsarex.Tests.dll -noshadow -parallel none -class "Zalsarex.Tests.$classe" "$@") || esito=1
done
exit $esito
