#!/bin/bash
# Builds the site, makes its database from src/App_Data/Schema.sql when absent, and serves it on
# 127.0.0.1:$PORT (8080 unless set) through nginx and Mono's FastCGI server until stopped.
set -e
cd "$(dirname "$0")"
PORT=${PORT:-8080}
SITE=$PWD/src
RUN=$(mktemp -d)
dotnet build src/App.vbproj -nologo -v q
[ -f src/App_Data/Kiosk.db ] || sqlite3 src/App_Data/Kiosk.db < src/App_Data/Schema.sql
cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/error.log;
events {}
http {
    access_log off;
    client_body_buffer_size 1m;
    fastcgi_max_temp_file_size 0;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$((PORT + 1));
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$RUN"' EXIT
fastcgi-mono-server4 /applications=/:"$SITE"/ /socket=tcp:127.0.0.1:$((PORT + 1)) &
nginx -c "$RUN/nginx.conf" &
echo "Open http://127.0.0.1:$PORT/TV/TVQueryManagementSys.aspx"
wait
