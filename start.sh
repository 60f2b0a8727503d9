#!/usr/bin/env bash
# Starts the example: bash start.sh SCREEN [CHART] [DATE]  (no SCREEN lists the screens).
set -e
cd "$(dirname "$0")"
export DB_NAME="${DB_NAME:-compublic}"
source db/setup.sh
# Keeps the rows already there: the schema only adds what is missing.
for d in "$DB_NAME" "${DB_NAME}01"; do
  sql -e "CREATE DATABASE IF NOT EXISTS \`$d\` CHARACTER SET utf8mb4"
  sql "$d" < db/schema.sql
done
sql -e "CREATE DATABASE IF NOT EXISTS \`${DB_NAME}log\` CHARACTER SET utf8mb4"
dotnet build example/Example.vbproj -c Release -nologo -v q -clp:ErrorsOnly
EXE=example/bin/Release/ComPublicStart.exe
if [ -n "$DISPLAY" ]; then mono "$EXE" "$@"; else xvfb-run -a -s "-screen 0 1600x1000x24" mono "$EXE" "$@"; fi
