#!/usr/bin/env bash
# Starts the program: MariaDB with the schema (kept between starts), the web-orders stand-in,
# a display where there is none, then Zalsarex.exe under Mono in its own folder.
set -e
cd "$(dirname "$0")"
bash scripts/installa.sh
dotnet build src/Zalsarex.vbproj -v q -nologo
bash stubs/SqlServer/mariadb.sh
# The web-orders stand-in on WSPath's port (src/app.config), serving the orders in run/ordiniweb.json.
python3 stubs/OrdiniWeb/ordiniweb.py 8765 run/ordiniweb.json >/dev/null 2>&1 &
# MARIADB_PORT, when set, is the port MariaDB was started on.
[ -n "${MARIADB_PORT:-}" ] && sed -i "s/127.0.0.1,3307/127.0.0.1,$MARIADB_PORT/" src/bin/Zalsarex.exe.config
. scripts/display.sh
export LANG=it_IT.UTF-8 LC_ALL=it_IT.UTF-8 MONO_IOMAP=all
cd src/bin
exec mono Zalsarex.exe "$@"
