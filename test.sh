#!/usr/bin/env bash
# Builds the site, starts it with start.sh on its own ports, runs the tests against it, stops it.
set -eu
cd "$(dirname "$0")"
export PORT=${PORT:-8090} FCGI_PORT=${FCGI_PORT:-9090}
export PAGE_ADDRESS=http://127.0.0.1:$PORT/admin/passwordgenerator/edit.aspx
dotnet build src/App.vbproj
setsid ./start.sh &
trap 'kill -- -$! 2>/dev/null' EXIT
for _ in $(seq 60); do
    curl -sf -o /dev/null "$PAGE_ADDRESS?PasswordGeneratorID=1" && break
    sleep 2
done
dotnet test tests
