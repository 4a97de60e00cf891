#!/usr/bin/env bash
# Starts the program: PostgreSQL with db/schema.sql loaded afresh, the built site under
# fastcgi-mono-server4, and nginx in front of it on 127.0.0.1:PORT (argument or $PORT, default 8080).
set -euo pipefail
cd "$(dirname "$0")/.."
PORT=${1:-${PORT:-8080}}
FCGI_PORT=$((PORT + 1000))
ROOT=$(pwd)
RUN=$ROOT/.run
mkdir -p "$RUN"

# The database: Debian's cluster, run as the postgres user, with the page's role and database.
cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1" "$2}')
[ -n "$cluster" ] || { pg_createcluster 15 main; cluster="15 main"; }
pg_ctlcluster $cluster start 2>/dev/null || true
psql_pg() { su postgres -c "psql -v ON_ERROR_STOP=1 -q $*"; }
psql_pg "-tAc \"SELECT 1 FROM pg_roles WHERE rolname='frontdesk'\"" | grep -q 1 ||
    psql_pg "-c \"CREATE ROLE frontdesk LOGIN PASSWORD 'frontdesk'\""
psql_pg "-tAc \"SELECT 1 FROM pg_database WHERE datname='frontdesk'\"" | grep -q 1 ||
    psql_pg "-c \"CREATE DATABASE frontdesk OWNER frontdesk\""
PGPASSWORD=frontdesk psql -v ON_ERROR_STOP=1 -q -h 127.0.0.1 -U frontdesk -d frontdesk -f db/schema.sql

# The site: src/ with bin/App.dll.
dotnet build src/App.vbproj -nologo -v q
for pid in "$RUN"/*.pid; do
    [ -f "$pid" ] || continue
    kill "$(cat "$pid")" 2>/dev/null || true
    rm -f "$pid"
done
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:$FCGI_PORT \
    > "$RUN/fastcgi.log" 2>&1 &
echo $! > "$RUN/fastcgi.pid"
sed -e "s|@PORT@|$PORT|; s|@FCGI_PORT@|$FCGI_PORT|; s|@SITE@|$ROOT/src|; s|@RUN@|$RUN|g" conf/nginx.conf > "$RUN/nginx.conf"
nginx -c "$RUN/nginx.conf"

URL=http://127.0.0.1:$PORT/FrontDesk/PatientAppointment.aspx
for _ in $(seq 60); do curl -sf -o /dev/null "$URL" && break; sleep 1; done
echo "The page: $URL"
