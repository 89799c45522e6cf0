#!/usr/bin/env bash
# Starts the ChallengerNET web site: fastcgi-mono-server4 behind nginx on 127.0.0.1.
#
#   ChallengerNET/start-site.sh [PORT]
#
# PORT: the loopback port nginx listens on; a free one is taken when none is given.
# SITE_DIR (environment): the laid-out site folder; default: the folder `dotnet build` of
# ChallengerNET.csproj lays out (bin/Debug/net48/site).
# Needs the Debian packages mono-fastcgi-server4 and nginx-light. The site's data root is the
# web.config setting HouseBasePath (the sample data root SampleData/HouseBase by default).
# Prints the URL and the run folder (config, logs, pids); stop-site.sh <run folder> stops it.
set -euo pipefail
HERE="$(cd "$(dirname "$0")" && pwd)"
SITE_DIR="${SITE_DIR:-$HERE/bin/Debug/net48/site}"
SITE_DIR="$(cd "$SITE_DIR" && pwd)"
if [ ! -f "$SITE_DIR/web.config" ]; then
    echo "no site at $SITE_DIR: run 'dotnet build ChallengerNET/ChallengerNET.csproj' first" >&2
    exit 1
fi

free_port() {
    python3 -c 'import socket; s=socket.socket(); s.bind(("127.0.0.1",0)); print(s.getsockname()[1]); s.close()'
}
PORT="${1:-$(free_port)}"
FCGI_PORT="$(free_port)"
RUN_DIR="$(mktemp -d /tmp/challengernet-site.XXXXXX)"
chmod 755 "$RUN_DIR"
mkdir -p "$RUN_DIR/tmp"

USER_LINE=""
if [ "$(id -u)" = "0" ]; then USER_LINE="user root root;"; fi

cat > "$RUN_DIR/nginx.conf" <<EOF
$USER_LINE
worker_processes 1;
daemon on;
pid $RUN_DIR/nginx.pid;
error_log $RUN_DIR/nginx-error.log;
events { worker_connections 256; }
http {
    access_log $RUN_DIR/nginx-access.log;
    client_body_temp_path $RUN_DIR/tmp/body;
    fastcgi_temp_path $RUN_DIR/tmp/fastcgi;
    proxy_temp_path $RUN_DIR/tmp/proxy;
    uwsgi_temp_path $RUN_DIR/tmp/uwsgi;
    scgi_temp_path $RUN_DIR/tmp/scgi;
    client_max_body_size 50m;
    server {
        listen 127.0.0.1:$PORT;
        # The pages are written in UTF-8; Mono sends text/html without a charset.
        charset utf-8;
        # Mono's ScriptManager writes a script reference's "~/" unresolved (src="~/scripts/..."),
        # which the browser takes relative to the page: serve it from the site's root.
        rewrite ^/Visi2/(?:.*/)?~/(.*)\$ /Visi2/\$1 last;
        # The site's pages name its root /Visi2/ in their links.
        location = / { return 302 /Visi2/; }
        location = /Visi2 { return 302 /Visi2/; }
        location /Visi2/ {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            fastcgi_index Default.aspx;
            fastcgi_param QUERY_STRING \$query_string;
            fastcgi_param REQUEST_METHOD \$request_method;
            fastcgi_param CONTENT_TYPE \$content_type;
            fastcgi_param CONTENT_LENGTH \$content_length;
            fastcgi_param SCRIPT_NAME \$fastcgi_script_name;
            fastcgi_param REQUEST_URI \$request_uri;
            fastcgi_param DOCUMENT_URI \$document_uri;
            fastcgi_param DOCUMENT_ROOT $SITE_DIR;
            fastcgi_param SERVER_PROTOCOL \$server_protocol;
            fastcgi_param GATEWAY_INTERFACE CGI/1.1;
            fastcgi_param SERVER_SOFTWARE nginx;
            fastcgi_param REMOTE_ADDR \$remote_addr;
            fastcgi_param REMOTE_PORT \$remote_port;
            fastcgi_param SERVER_ADDR \$server_addr;
            fastcgi_param SERVER_PORT \$server_port;
            fastcgi_param SERVER_NAME \$server_name;
            fastcgi_param HTTP_HOST \$http_host;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME $SITE_DIR\$fastcgi_script_name;
        }
    }
}
EOF

# MONO_IOMAP=all: the code writes its data paths with backslashes, which Mono 6 maps; it no longer maps a path's case,
# so the site itself opens the file whose path differs from the one asked for only in case (App_Code/ASP/global_asax.PathCase.cs).
export MONO_IOMAP=all
# The first request compiles the markup pages; Mono keeps its own temporary files.
nohup fastcgi-mono-server4 "/applications=/Visi2:$SITE_DIR" "/socket=tcp:127.0.0.1:$FCGI_PORT" \
    "/logfile=$RUN_DIR/fastcgi.log" /loglevels=Standard /printlog=false \
    > "$RUN_DIR/fastcgi.out" 2>&1 < /dev/null &
echo $! > "$RUN_DIR/fastcgi.pid"

nginx -c "$RUN_DIR/nginx.conf" -p "$RUN_DIR" -e "$RUN_DIR/nginx-error.log"

URL="http://127.0.0.1:$PORT/Visi2/"
# Waits until the Mono side answers (any HTTP status but a gateway error), at most 60 s.
for _ in $(seq 1 120); do
    code="$(curl -s -o /dev/null -w '%{http_code}' "http://127.0.0.1:$PORT/Visi2/web.config" || true)"
    if [ "$code" != "000" ] && [ "$code" != "502" ]; then break; fi
    sleep 0.5
done
echo "$RUN_DIR" > /tmp/challengernet-site.last
echo "URL: $URL"
echo "RUN_DIR: $RUN_DIR"
