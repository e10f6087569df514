#!/usr/bin/env bash
# Builds and starts the page under Mono's ASP.NET (mono-fastcgi-server4 behind nginx, both on
# 127.0.0.1) with the SQL Server stand-in on 127.0.0.1:1433, the port that src/web.config names,
# and prints the page's address. DATABASE names the SQLite file (made from the schema when new).
# Ctrl-C or a TERM stops everything it started.
set -eu
cd "$(dirname "$0")"
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9000}
RUN=$(mktemp -d)
SITE=$PWD/src
DATABASE=${DATABASE:-$SITE/App_Data/PasswordGenerators.db}
export MONO_IOMAP=all
dotnet build -v q stubs/SqlServer >&2
dotnet build -v q src >&2

trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$RUN"' EXIT
trap 'exit 0' INT TERM

mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 "$DATABASE" "$SITE/App_Data/PasswordGenerators.sql" &
fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$FCGI_PORT > "$RUN/fastcgi.log" 2>&1 &

cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
nginx -c "$RUN/nginx.conf" &

echo "http://127.0.0.1:$PORT/admin/passwordgenerator/edit.aspx?PasswordGeneratorID=1"
wait
