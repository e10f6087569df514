#!/usr/bin/env bash
# Starts the page with start.sh on a new database, runs the tests against it, then stops it.
set -eu
cd "$(dirname "$0")"
export PORT=${PORT:-8080} DATABASE=$(mktemp -u --suffix .db)
export PAGE_ADDRESS=http://127.0.0.1:$PORT/admin/passwordgenerator/edit.aspx
setsid ./start.sh &
trap 'kill -- -$! 2>/dev/null; rm -f "$DATABASE"' EXIT
for _ in $(seq 60); do
    curl -sf -o /dev/null "$PAGE_ADDRESS?PasswordGeneratorID=1" && break
    kill -0 $! 2>/dev/null || exit 1
    sleep 2
done
dotnet test tests
