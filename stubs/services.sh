# Starts what stands in for the program's servers on this machine: PostgreSQL (cluster 15/main) and
# the SQL Server stand-in (stubs/SqlServerStandIn) on localhost port 14330, holding the databases
# GestioneProduzione and DBExport of database/. Sourced by test.sh and start.sh. With "fresh" the
# schema is loaded anew; otherwise it is loaded, with the example data, only where it is missing.
# STANDIN_DB names the PostgreSQL database that holds both (default standin). Mono previews and
# prints only through a CUPS printer: cupsd with a queue "Stampante" that prints to /dev/null.
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
STANDIN_DB=${STANDIN_DB:-standin}
PG="Host=/var/run/postgresql;Username=root;Database=$STANDIN_DB"
mkdir -p "$ROOT/.run"
pg_ctlcluster 15 main start 2>/dev/null || true
lpstat -r 2>/dev/null | grep -q "is running" || /usr/sbin/cupsd
lpstat -p Stampante > /dev/null 2>&1 || { lpadmin -p Stampante -E -v file:///dev/null && lpadmin -d Stampante; }
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'root'\"" | grep -q 1 || su postgres -c "createuser -s root"
psql -h /var/run/postgresql -d postgres -tAc "SELECT 1 FROM pg_database WHERE datname = '$STANDIN_DB'" | grep -q 1 || createdb -h /var/run/postgresql "$STANDIN_DB"
dotnet build "$ROOT/stubs/SqlServerStandIn" -c Release -nologo -v q
dotnet build "$ROOT/stubs/Print" -c Release -nologo -v q
load=()
if [ "$1" = fresh ]; then
    load=(--reset DBExport --reset GestioneProduzione --load DBExport "$ROOT/database/DBExport.sql" --load GestioneProduzione "$ROOT/database/GestioneProduzione.sql")
elif ! psql -h /var/run/postgresql -d "$STANDIN_DB" -tAc "SELECT 1 FROM information_schema.schemata WHERE schema_name = 'gestioneproduzione'" | grep -q 1; then
    load=(--reset DBExport --reset GestioneProduzione --load DBExport "$ROOT/database/DBExport.sql" --load GestioneProduzione "$ROOT/database/GestioneProduzione.sql" --load DBExport "$ROOT/database/Esempio.sql")
fi
dotnet "$ROOT/stubs/SqlServerStandIn/bin/Release/net10.0/SqlServerStandIn.dll" --port 14330 --pg "$PG" "${load[@]}" > "$ROOT/.run/standin.log" 2>&1 &
STANDIN_PID=$!
for i in $(seq 120); do grep -q "listening" "$ROOT/.run/standin.log" && break; kill -0 $STANDIN_PID 2>/dev/null || break; sleep 0.5; done
grep -q "listening" "$ROOT/.run/standin.log" || { cat "$ROOT/.run/standin.log"; exit 1; }
export PATH="$ROOT/stubs/Print/bin/Release/net10.0:$PATH" MONO_IOMAP=all LANG=it_IT.UTF-8
XRUN=(); [ -n "$DISPLAY" ] || XRUN=(xvfb-run -a -s "-screen 0 1280x1024x24")
