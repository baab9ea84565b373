#!/bin/bash
# Starts the site in SITE (default src) on 127.0.0.1:PORT (default 8080), creating its database if it is missing.
# Stop it with: kill $(cat /tmp/hosts-site-PORT/*.pid)
set -e
cd "$(dirname "$0")"
site=$(realpath "${1:-src}"); port=${2:-8080}; run=/tmp/hosts-site-$port
mkdir -p "$run"
[ -f "$site/App_Data/hosts.db" ] || sqlite3 "$site/App_Data/hosts.db" < src/App_Data/schema.sql
sed "s#@PORT@#$port#; s#@FCGI@#$((port + 1))#; s#@RUN@#$run#" nginx.conf > "$run/nginx.conf"
setsid fastcgi-mono-server4 /applications=/:"$site" /socket=tcp:127.0.0.1:$((port + 1)) > "$run/mono.log" 2>&1 < /dev/null &
echo $! > "$run/mono.pid"
nginx -p "$run" -c "$run/nginx.conf"
for i in $(seq 60); do curl -sfo /dev/null "http://127.0.0.1:$port/css/site.css" && break; sleep 1; done
echo "http://127.0.0.1:$port/edit.aspx?HostID=1&SiteID=0"
