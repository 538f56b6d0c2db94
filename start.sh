#!/usr/bin/env bash
# Installs what is missing, builds, starts PostgreSQL, fastcgi-mono-server4 and nginx, and prints the page's URL.
# Running it again does no harm.
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)

missing=""
for package in mono-fastcgi-server4 libmono-system-web-extensions4.0-cil nginx-light postgresql; do
    dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends $missing
fi
npm ci --no-audit --no-fund
dotnet build src/App.vbproj

service postgresql start
as_postgres() { runuser -u postgres -- psql -qtAc "$1"; }
[ "$(as_postgres "SELECT 1 FROM pg_roles WHERE rolname = 'emr'")" = 1 ] || as_postgres "CREATE ROLE emr LOGIN PASSWORD 'emr'"
[ "$(as_postgres "SELECT 1 FROM pg_database WHERE datname = 'emr'")" = 1 ] || as_postgres "CREATE DATABASE emr OWNER emr"
PGPASSWORD=emr PGOPTIONS=--client-min-messages=warning psql -h 127.0.0.1 -U emr -d emr -q -f db/schema.sql

pkill -f fastcgi-mono-server4 || true
nginx -p "$root/" -c conf/nginx.conf -s quit 2>/dev/null || true
sleep 1
MONO_IOMAP=all setsid fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:9000 >/tmp/emr-fastcgi.log 2>&1 < /dev/null &
nginx -p "$root/" -c conf/nginx.conf

url="http://127.0.0.1:8080/EMR/PendingSpectacleIssue.aspx"
for _ in $(seq 60); do
    curl -sf -o /dev/null "$url?UserCode=check&HoCode=check" && break
    sleep 1
done
echo "The page: $url?UserCode=<user>&HoCode=<hospital>"
