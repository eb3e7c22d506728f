#!/usr/bin/env bash
# Builds APhones2 and serves it at http://127.0.0.1:PORT/ (PORT: the first argument, else 8080) with
# fastcgi-mono-server4 behind nginx, in the foreground; Ctrl-C stops both. PORT 0 takes any free port.
# SITE names the folder to serve (else src/); its App_Data/Phones.db is made from Phones.sql when missing.
# BUILD=0 serves what was built before.
set -eu
top=$(cd "$(dirname "$0")" && pwd)
port=${1:-8080}
site=${SITE:-$top/src}

free_port() {
    local p
    while :; do
        p=$((20000 + RANDOM % 40000))
        (exec 3<>"/dev/tcp/127.0.0.1/$p") 2>/dev/null || { echo "$p"; return; }
    done
}

[ "${BUILD:-1}" = 0 ] || dotnet build "$top/src/APhones2.vbproj" -nologo -v quiet
[ -f "$site/App_Data/Phones.db" ] || sqlite3 "$site/App_Data/Phones.db" < "$site/App_Data/Phones.sql" > /dev/null

run=$(mktemp -d)
chmod 755 "$run" # nginx workers write their temp files here
fcgi=$(free_port)
[ "$port" != 0 ] || port=$(free_port)
cat > "$run/nginx.conf" <<CONF
daemon off;
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    client_max_body_size 20m;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    proxy_temp_path $run/proxy;
    uwsgi_temp_path $run/uwsgi;
    scgi_temp_path $run/scgi;
    server {
        listen 127.0.0.1:$port;
        root $site;
        location / {
            fastcgi_pass 127.0.0.1:$fcgi;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF

fastcgi-mono-server4 "/applications=/:$site/" "/socket=tcp:127.0.0.1:$fcgi" &
pids=$!
nginx -e "$run/error.log" -c "$run/nginx.conf" &
pids="$pids $!"
trap 'kill $pids 2>/dev/null; wait; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
echo "APhones2 at http://127.0.0.1:$port/"
wait -n
