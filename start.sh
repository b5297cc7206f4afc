#!/bin/bash
# Builds and starts the program under Mono (and Xvfb where no DISPLAY is set) against the stand-ins
# of stubs/; the databases keep their data from one start to the next.
set -e
cd "$(dirname "$0")"
source stubs/services.sh
trap 'kill $STANDIN_PID' EXIT
dotnet build src/GestioneProduzione.vbproj -nologo -v q
cd src/bin/Debug/net48
"${XRUN[@]}" mono GestioneProduzione.exe
