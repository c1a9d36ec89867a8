#!/usr/bin/env bash
# Builds the site and serves it at http://127.0.0.1:PORT/ (8080 unless given) through nginx and
# Mono's fastcgi server, in the foreground until stopped.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-8080}
fcgi=$((port + 1000))
dotnet build "$here/src/Consertando.vbproj" -nologo -v quiet
run=$(mktemp -d)
trap 'kill $(jobs -p) 2>/dev/null; wait; rm -rf "$run"' EXIT
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    proxy_temp_path $run/proxy;
    uwsgi_temp_path $run/uwsgi;
    scgi_temp_path $run/scgi;
    server {
        listen 127.0.0.1:$port;
        root $here/src;
        index Default.aspx;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi;
        }
    }
}
CONF
PATH="$here/stubs:$PATH" fastcgi-mono-server4 /applications=/:"$here/src/" /socket=tcp:127.0.0.1:$fcgi &
nginx -c "$run/nginx.conf" &
echo "Consertando: http://127.0.0.1:$port/"
wait -n
