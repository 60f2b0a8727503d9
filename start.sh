#!/usr/bin/env bash
# Starts the example: bash start.sh SCREEN [CHART] [DATE]  (no SCREEN lists the screens).
set -e
cd "$(dirname "$0")"
export DB_NAME="${DB_NAME:-compublic}"
source db/setup.sh
sql -e "CREATE DATABASE IF NOT EXISTS \`$DB_NAME\` CHARACTER SET utf8mb4"
[ -n "$(sql -N -e "SHOW TABLES FROM \`$DB_NAME\`")" ] || load_db "$DB_NAME"
dotnet build example/Example.vbproj -c Release -nologo -v q -clp:ErrorsOnly
EXE=example/bin/Release/ComPublicStart.exe
if [ -n "$DISPLAY" ]; then mono "$EXE" "$@"; else xvfb-run -a -s "-screen 0 1600x1000x24" mono "$EXE" "$@"; fi
