#!/usr/bin/env bash
# Starts the site on 127.0.0.1: fastcgi-mono-server4 on PORT+1 behind nginx on PORT.
# Usage: ./start.sh [PORT] [SITE_DIR]. Without SITE_DIR it builds src/ and serves it.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-8080}
if [ -z "${2:-}" ]; then
    dotnet build "$here/src/App.vbproj" -nologo -v q
    site="$here/src"
else
    site=$(cd "$2" && pwd)
fi
run=$(mktemp -d)
chmod 755 "$run"
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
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
        root $site;
        location / {
            fastcgi_pass 127.0.0.1:$((port + 1));
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
MONO_IOMAP=all fastcgi-mono-server4 /applications=/:"$site" /socket=tcp:127.0.0.1:$((port + 1)) &
nginx -c "$run/nginx.conf" &
echo "Site: http://127.0.0.1:$port/SignIn.aspx?UserCode=CASHIER&UserName=Cashier&HoCode=H1"
wait
