#!/bin/bash
# Builds and starts the program under Mono (and Xvfb where no DISPLAY is set) against the stand-ins
# of stubs/; the databases keep their data from one start to the next.
set -e
cd "$(dirname "$0")"
source stubs/services.sh
trap 'kill $STANDIN_PID' EXIT
dotnet build src/GestioneProduzione.vbproj -nologo -v q
cd src/bin/Debug/net48
# The scales' Access files (SQLite files here) and the PlanetLink folder, at the settings' paths.
mkdir -p Bilancia Etichette PlanetLink
[ -f Bilancia/Tracciabilita.mdb ] || sqlite3 Bilancia/Tracciabilita.mdb < "$ROOT/database/Tracciabilita.sql"
[ -f Etichette/Etichette.mdb ] || sqlite3 Etichette/Etichette.mdb < "$ROOT/database/Etichette.sql"
"${XRUN[@]}" mono GestioneProduzione.exe
