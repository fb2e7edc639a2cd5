#!/usr/bin/env bash
# Serves a site folder on 127.0.0.1:PORT: Mono's FastCGI server for ASP.NET behind nginx.
# Usage: host.sh SITE_DIR PORT [--until-stdin-closes]
# Runs until stopped (Ctrl-C), or with --until-stdin-closes until its standard input closes.
set -e
site=$(cd "$1" && pwd); port=$2
run=$(mktemp -d)
mkdir -p "$run/nginx"
cat > "$run/nginx.conf" <<CONF
daemon off;
user root;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events { worker_connections 64; }
http {
    access_log off;
    client_body_temp_path $run/nginx/body;
    fastcgi_temp_path $run/nginx/fastcgi;
    proxy_temp_path $run/nginx/proxy;
    uwsgi_temp_path $run/nginx/uwsgi;
    scgi_temp_path $run/nginx/scgi;
    server {
        listen 127.0.0.1:$port;
        root "$site";
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass unix:$run/fastcgi.sock;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$site" /socket=unix:"$run/fastcgi.sock" > "$run/fastcgi.log" 2>&1 &
nginx -c "$run/nginx.conf" -e "$run/nginx-error.log" &
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
echo "Serving $site at http://127.0.0.1:$port/navigation/passwords.aspx"
if [ "$3" = --until-stdin-closes ]; then cat > /dev/null; else wait; fi
