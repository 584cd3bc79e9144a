#!/usr/bin/env bash
# Starts PostgreSQL, makes the role, database and schema when they are missing, builds the site
# and serves it on http://127.0.0.1:8080 (fastcgi-mono-server4 behind nginx). Pid and log files: .run/
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p .run/temp src/Scripts

pg_ctlcluster 15 main start 2>/dev/null || true
until pg_isready -q -h 127.0.0.1; do sleep 1; done
pg() { runuser -u postgres -- psql -qtAc "$1"; }
[ "$(pg "SELECT 1 FROM pg_roles WHERE rolname = 'roomtariff'")" = 1 ] || pg "CREATE ROLE roomtariff LOGIN PASSWORD 'roomtariff'"
[ "$(pg "SELECT 1 FROM pg_database WHERE datname = 'roomtariff'")" = 1 ] || pg "CREATE DATABASE roomtariff OWNER roomtariff"
export PGPASSWORD=roomtariff
db() { psql -qtA -h 127.0.0.1 -U roomtariff -d roomtariff "$@"; }
[ "$(db -c "SELECT to_regclass('hospital') IS NOT NULL")" = t ] || db -f src/App_Data/schema.sql

[ -d node_modules/jquery ] || npm ci
cp node_modules/jquery/dist/jquery.min.js src/Scripts/
dotnet build src/App.vbproj

for server in fastcgi nginx; do
    pid=$(cat .run/$server.pid 2>/dev/null) || continue
    kill "$pid" 2>/dev/null && while kill -0 "$pid" 2>/dev/null; do sleep 0.2; done
done
nohup fastcgi-mono-server4 /applications=/:"$PWD/src/" /socket=tcp:127.0.0.1:9000 > .run/fastcgi.log 2>&1 &
echo $! > .run/fastcgi.pid
nohup nginx -p .run/ -c "$PWD/nginx.conf" -e nginx-error.log > /dev/null 2>&1 &
for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:8080/FrontDesk/RoomTariff.aspx?Module=FrontDesk" && echo "Serving http://127.0.0.1:8080/FrontDesk/RoomTariff.aspx?Module=FrontDesk" && exit 0
    sleep 2
done
echo "The page did not answer; see .run/fastcgi.log" >&2
exit 1
