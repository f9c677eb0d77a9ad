#!/bin/bash
# Starts PostgreSQL with the schema loaded, builds the page, and serves it at http://127.0.0.1:8080/IP/BookingWaitingList.aspx
set -e
cd "$(dirname "$0")/.."
data=/tmp/ipbooking-pg
bin=$(ls -d /usr/lib/postgresql/*/bin | tail -1)
if [ ! -d $data ]; then
    install -d -o postgres $data
    runuser -u postgres -- $bin/initdb -D $data -A trust -U postgres >/dev/null
fi
runuser -u postgres -- $bin/pg_ctl -D $data status >/dev/null ||
    runuser -u postgres -- $bin/pg_ctl -D $data -o "-h 127.0.0.1 -p 5432 -k /tmp" -l $data/log -w start
PGOPTIONS="-c client_min_messages=warning" psql -h 127.0.0.1 -U postgres -q -f src/Database/schema.sql
dotnet build src -nologo -v q
nginx -p "$PWD" -c host/nginx.conf -s stop 2>/dev/null || true
pkill -f fastcgi-mono-server4 || true
nohup fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 >/tmp/ipbooking-mono.log 2>&1 &
nginx -p "$PWD" -c host/nginx.conf
curl -sf -o /dev/null --retry 30 --retry-connrefused --retry-delay 1 http://127.0.0.1:8080/IP/BookingWaitingList.aspx
echo "Serving http://127.0.0.1:8080/IP/BookingWaitingList.aspx"
