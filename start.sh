#!/bin/sh
# Starts the site on 127.0.0.1: PostgreSQL with the database and schema, the build, fastcgi-mono-server4 and nginx.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080}
service postgresql start
runuser -u postgres -- psql -qc "CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'" 2>/dev/null || true
runuser -u postgres -- createdb -O pharmacy pharmacy 2>/dev/null || true
PGPASSWORD=pharmacy PGOPTIONS=--client-min-messages=warning psql -q -h 127.0.0.1 -U pharmacy -d pharmacy -f src/schema.sql
dotnet build -v q src/App.vbproj
nohup fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > /tmp/pharmacy-fastcgi.log 2>&1 &
cat > /tmp/pharmacy-nginx.conf <<CONF
pid /tmp/pharmacy-nginx.pid;
error_log /tmp/pharmacy-nginx.log;
events {}
http {
    server {
        listen 127.0.0.1:$PORT;
        root $PWD/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
nginx -c /tmp/pharmacy-nginx.conf
URL=http://127.0.0.1:$PORT/PharmacyStore/StoretoStoreIssueMarking.aspx
until curl -sf -o /dev/null "$URL"; do sleep 1; done
echo "$URL"
