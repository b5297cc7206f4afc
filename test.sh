#!/bin/bash
# Builds the program and its tests, then runs the tests under Mono (and Xvfb where no DISPLAY is
# set) against the stand-ins of stubs/, on a freshly loaded schema.
set -e
cd "$(dirname "$0")"
STANDIN_DB=${STANDIN_DB:-standin_test} source stubs/services.sh fresh
trap 'kill $STANDIN_PID' EXIT
dotnet build tests/GestioneProduzione.Tests.vbproj -nologo -v q
RUNNER=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')nunit.consolerunner/3.16.3/tools/nunit3-console.exe
cd tests/bin/Debug/net48
# The scales' Access files (SQLite files here, made anew) and the PlanetLink folder, at the
# settings' paths.
mkdir -p Bilancia Etichette PlanetLink
rm -f Bilancia/Tracciabilita.mdb Etichette/Etichette.mdb
sqlite3 Bilancia/Tracciabilita.mdb < "$ROOT/database/Tracciabilita.sql"
sqlite3 Etichette/Etichette.mdb < "$ROOT/database/Etichette.sql"
"${XRUN[@]}" mono "$RUNNER" GestioneProduzione.Tests.dll --inprocess --noresult "$@"
