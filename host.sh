#!/usr/bin/env bash
# bash host.sh start: installs what is missing, builds the page and serves it with its data.
# bash host.sh test:  the same, then runs the tests against it.
set -euo pipefail
cd "$(dirname "$0")"
packages="mono-complete mono-fastcgi-server4 nginx-light postgresql binutils-mingw-w64-x86-64 chromium chromium-driver"
if ! dpkg -s $packages > /dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages > /dev/null
fi
dotnet build src/App.vbproj -c Release -nologo -v q

service postgresql start > /dev/null
sql() { su postgres -c "psql -tAc \"$1\""; }
[ "$(sql "SELECT 1 FROM pg_roles WHERE rolname = 'theatre'")" = 1 ] || sql "CREATE ROLE theatre LOGIN PASSWORD 'theatre'"
[ "$(sql "SELECT 1 FROM pg_database WHERE datname = 'theatre'")" = 1 ] || sql "CREATE DATABASE theatre OWNER theatre"
PGPASSWORD=theatre psql -q -h 127.0.0.1 -U theatre -d theatre -f src/Schema.sql

pkill -f fastcgi-mono-server4 && while pgrep -f fastcgi-mono-server4 > /dev/null; do sleep 0.2; done
nohup fastcgi-mono-server4 /applications=/:"$PWD/web" /socket=tcp:127.0.0.1:9000 > /tmp/theatre-mono.log 2>&1 &
nginx -p "$PWD/" -c nginx.conf -s reload 2> /dev/null || nginx -p "$PWD/" -c nginx.conf
url=http://127.0.0.1:8080/Theatre/UserGroupwiseTheatreDashboardSettings.aspx
for i in $(seq 60); do curl -sf -o /dev/null "$url" && break; sleep 1; done
echo "The page is at $url"

if [ "${1:-}" = test ]; then
    dotnet test tests/Tests.vbproj -nologo
fi
