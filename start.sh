#!/bin/bash
# Builds the site, creates its database from src/schema.sql when it has none, and serves it on
# http://127.0.0.1:8080 with fastcgi-mono-server4 behind nginx. "bash start.sh stop" stops it.
set -e
cd "$(dirname "$0")"
ROOT=$PWD/src
RUN=/tmp/security-site
if [ -f $RUN/nginx.pid ]; then
    nginx -c $RUN/nginx.conf -s stop || true
    kill "$(cat $RUN/fastcgi.pid)" 2>/dev/null || true
    rm -f $RUN/nginx.pid
fi
[ "$1" = stop ] && exit 0
dotnet build src/App.vbproj -nologo -v q
mkdir -p $RUN src/App_Data
[ -f src/App_Data/security.db ] || sqlite3 src/App_Data/security.db < src/schema.sql
fastcgi-mono-server4 /applications=/:$ROOT /socket=tcp:127.0.0.1:9001 > $RUN/fastcgi.log 2>&1 &
echo $! > $RUN/fastcgi.pid
cat > $RUN/nginx.conf <<CONF
pid $RUN/nginx.pid;
error_log $RUN/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN;
    fastcgi_temp_path $RUN;
    server {
        listen 127.0.0.1:8080;
        root $ROOT;
        location / {
            fastcgi_pass 127.0.0.1:9001;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
nginx -c $RUN/nginx.conf
for i in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/error/nonsecurityadmin.aspx && break
    sleep 1
done
echo "Serving http://127.0.0.1:8080/admin/passwords/bulkpasswordresets.aspx"
