#!/usr/bin/env bash
# Starts the site: fastcgi-mono-server4 with src/ as the application root, nginx in front of it, both on
# 127.0.0.1 only. Build first (dotnet build src/App.vbproj). Settings: PORT (8080), FASTCGI_PORT (9000),
# LAUNCHER_DB (launcher.db, in src/App_Data; created from schema.sql when missing). Ctrl-C stops both.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
export PORT=${PORT:-8080} FASTCGI_PORT=${FASTCGI_PORT:-9000} LAUNCHER_DB=${LAUNCHER_DB:-launcher.db}
[ -f "$here/src/bin/App.dll" ] || { echo "start.sh: build first: dotnet build src/App.vbproj" >&2; exit 1; }
[ -f "$here/src/App_Data/$LAUNCHER_DB" ] || sqlite3 "$here/src/App_Data/$LAUNCHER_DB" < "$here/src/App_Data/schema.sql"
run=$(mktemp -d)
sed -e "s|@RUN@|$run|g" -e "s|@PORT@|$PORT|g" -e "s|@FASTCGI_PORT@|$FASTCGI_PORT|g" -e "s|@ROOT@|$here/src|g" \
    "$here/nginx.conf" > "$run/nginx.conf"
fastcgi-mono-server4 --applications=/:"$here/src" --socket=tcp:127.0.0.1:$FASTCGI_PORT > "$run/mono.log" 2>&1 &
mono=$!
nginx -p "$run" -c "$run/nginx.conf" -e "$run/error.log" &
web=$!
trap 'kill $web $mono 2>/dev/null; wait; rm -rf "$run"' EXIT INT TERM
echo "http://127.0.0.1:$PORT/remotesessionlauncher/addcredential.aspx"
wait
