# Sourced by test.sh and start.sh: installs what is missing, starts MariaDB on 127.0.0.1 and loads
# db/schema.sql into a fresh database named $DB_NAME.
set -e
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
export DB_PORT="${DB_PORT:-3306}" DB_USER="${DB_USER:-compublic}" MONO_IOMAP=all
need=""
command -v mono >/dev/null || need="$need mono-complete"
command -v xvfb-run >/dev/null || need="$need xvfb xauth"
command -v mariadbd >/dev/null || need="$need mariadb-server"
fc-list 2>/dev/null | grep -qi nanum || need="$need fonts-nanum"
fc-list 2>/dev/null | grep -qi fontawesome || need="$need fonts-font-awesome"
fc-list 2>/dev/null | grep -qi "material icons" || need="$need fonts-material-design-icons-iconfont"
if [ -n "$need" ]; then
  apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
DATA="${DB_DATA:-$ROOT/.db}"
SOCK="$DATA/mysqld.sock"
if ! mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1; then
  if [ ! -d "$DATA/mysql" ]; then
    mkdir -p "$DATA"
    mariadb-install-db --user=root --datadir="$DATA" --auth-root-authentication-method=socket >/dev/null
  fi
  (mariadbd --user=root --datadir="$DATA" --socket="$SOCK" --port="$DB_PORT" --bind-address=127.0.0.1 \
     --character-set-server=utf8mb4 --collation-server=utf8mb4_general_ci --lower-case-table-names=1 \
     --log-error="$DATA/error.log" >/dev/null 2>&1 &)
  for i in $(seq 1 60); do mariadb-admin --socket="$SOCK" -uroot ping >/dev/null 2>&1 && break; sleep 1; done
fi
sql() { mariadb --socket="$SOCK" -uroot "$@"; }
sql -e "CREATE USER IF NOT EXISTS '$DB_USER'@'%'; CREATE USER IF NOT EXISTS '$DB_USER'@'localhost';
        GRANT ALL ON *.* TO '$DB_USER'@'%'; GRANT ALL ON *.* TO '$DB_USER'@'localhost';"
# The server's scratch database: the order sheet print rebuilds its per-workstation work table (rejy...) there.
sql -e "CREATE DATABASE IF NOT EXISTS test; ALTER DATABASE test CHARACTER SET utf8mb4"
# The shared database $1 (WSREC.DBDir) and the site database ${1}01 (WSREC.JinryoDir & saup "01") get the same tables.
load_db() {
  for d in "$1" "${1}01"; do
    sql -e "DROP DATABASE IF EXISTS \`$d\`; CREATE DATABASE \`$d\` CHARACTER SET utf8mb4;"
    sql "$d" < "$ROOT/db/schema.sql"
  done
  # The log database (WSREC.DBDir & "log"): its tables are made by the code from the templates (nstprlog...).
  sql -e "DROP DATABASE IF EXISTS \`${1}log\`; CREATE DATABASE \`${1}log\` CHARACTER SET utf8mb4;"
}
# A printer for what prints through PrintDocument (Mono's print and print preview refuse to run without one; a printer
# is a device): a private CUPS server on DB_PORT + 2000 whose default queue, ComPublic, takes the jobs and drops them.
command -v cupsd >/dev/null || { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends cups-daemon cups-client >/dev/null; }
export CUPS_SERVER="127.0.0.1:$((DB_PORT + 2000))"
if ! lpstat -r 2>/dev/null | grep -q "is running"; then
  CUPS="$DATA/cups"; mkdir -p "$CUPS/spool" "$CUPS/log"
  printf 'Listen %s\n<Location />\n  Order allow,deny\n  Allow all\n</Location>\n<Location /admin>\n  Order allow,deny\n  Allow all\n</Location>\n<Policy default>\n  <Limit All>\n    Order deny,allow\n  </Limit>\n</Policy>\n' "$CUPS_SERVER" > "$CUPS/cupsd.conf"
  printf 'ServerRoot %s\nRequestRoot %s/spool\nCacheDir %s/spool\nStateDir %s/spool\nTempDir %s/spool\nErrorLog %s/log/error_log\nServerBin /usr/lib/cups\nDataDir /usr/share/cups\nFileDevice Yes\n' \
    "$CUPS" "$CUPS" "$CUPS" "$CUPS" "$CUPS" "$CUPS" > "$CUPS/cups-files.conf"
  (cupsd -f -c "$CUPS/cupsd.conf" -s "$CUPS/cups-files.conf" >/dev/null 2>&1 &)
  for i in $(seq 1 30); do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
  lpadmin -p ComPublic -E -v file:/dev/null -m raw 2>/dev/null; lpadmin -d ComPublic
fi
