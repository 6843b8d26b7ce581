#!/usr/bin/env bash
# Builds the web application and serves it: fastcgi-mono-server4 runs ASP.NET for src/, and nginx
# answers on 127.0.0.1:$PORT (8080 unless set) in front of it. Runs until stopped.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
port="${PORT:-8080}"
fastcgi_port="${FASTCGI_PORT:-9000}"
dotnet build "$here/src/VBWebDataDataSets.vbproj"

work="$(mktemp -d)"
cat > "$work/nginx.conf" <<CONF
worker_processes 1;
pid $work/nginx.pid;
error_log $work/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $work;
    fastcgi_temp_path $work;
    server {
        listen 127.0.0.1:$port;
        root $here/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fastcgi_port;
        }
    }
}
CONF

pids=()
trap 'kill "${pids[@]}" 2>/dev/null; wait; rm -rf "$work"' EXIT
trap 'exit 0' INT TERM
fastcgi-mono-server4 /applications=/:"$here/src" /socket=tcp:127.0.0.1:"$fastcgi_port" &
pids+=($!)
nginx -c "$work/nginx.conf" -g 'daemon off;' &
pids+=($!)
echo "Serving on http://127.0.0.1:$port/"
wait -n
