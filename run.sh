#!/bin/bash
# Builds evleto, starts the SQL Server stand-in and runs the program under Mono (under Xvfb when there is no display).
set -e
cd "$(dirname "$0")"
dotnet build src/evleto.vbproj -v q -nologo -clp:ErrorsOnly
source env.sh
cd src/bin/Debug/net48
if [ -n "$DISPLAY" ]; then exec mono evleto.exe; else exec xvfb-run -a mono evleto.exe; fi
