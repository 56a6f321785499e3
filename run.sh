#!/usr/bin/env bash
# Builds and runs the radiology result-entry page on this machine, all bound to 127.0.0.1:
#   ./run.sh start   build, start PostgreSQL (schema on first start), the FastCGI server and nginx
#   ./run.sh stop    stop them
#   ./run.sh test    start, run the tests, stop
# Settings: RAD_DATA (the data folder, default .data), RAD_WEB_PORT (8080), RAD_FCGI_PORT (9000).
# PostgreSQL's port is the one in site/web.config's connection string.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
DATA=${RAD_DATA:-$ROOT/.data}
# PostgreSQL runs as the user postgres, who must be able to reach its folder.
if [ "$(id -u)" = 0 ] && ! runuser -u postgres -- test -x "$(dirname "$DATA")"; then
    DATA=/var/tmp/radiology-$(echo "$ROOT" | md5sum | cut -c1-8)
fi
WEB_PORT=${RAD_WEB_PORT:-8080}
FCGI_PORT=${RAD_FCGI_PORT:-9000}
PG_PORT=$(grep -o 'Port=[0-9]*' site/web.config | cut -d= -f2)
export PATH=/usr/lib/postgresql/15/bin:$PATH
export RAD_WEB_PORT=$WEB_PORT PGPORT=$PG_PORT PGHOST=127.0.0.1 PGUSER=postgres PGDATABASE=radiology

# PostgreSQL will not run as root.
as_postgres() { if [ "$(id -u)" = 0 ]; then runuser -u postgres -- "$@"; else "$@"; fi; }

start() {
    dotnet build src/App.vbproj -nologo -v q
    mkdir -p "$DATA/pg" "$DATA/nginx"
    local fresh=
    if [ ! -f "$DATA/pg/PG_VERSION" ]; then
        [ "$(id -u)" = 0 ] && chown postgres "$DATA/pg"
        as_postgres initdb -D "$DATA/pg" -A trust -U postgres > "$DATA/initdb.log"
        fresh=1
    fi
    if ! as_postgres pg_ctl -D "$DATA/pg" status > /dev/null; then
        as_postgres pg_ctl -D "$DATA/pg" -l "$DATA/pg/server.log" -w \
            -o "-p $PG_PORT -k $DATA/pg -c listen_addresses=127.0.0.1" start > /dev/null
    fi
    if [ -n "$fresh" ]; then
        createdb radiology
        psql -q -v ON_ERROR_STOP=1 -f src/Schema.sql
    fi
    stop_host
    fastcgi-mono-server4 /applications=/:"$ROOT/site" /socket=tcp:127.0.0.1:"$FCGI_PORT" > "$DATA/fastcgi.log" 2>&1 &
    echo $! > "$DATA/fastcgi.pid"
    cat > "$DATA/nginx/nginx.conf" <<CONF
daemon off;
pid $DATA/nginx/nginx.pid;
error_log $DATA/nginx/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $DATA/nginx;
    proxy_temp_path $DATA/nginx;
    fastcgi_temp_path $DATA/nginx;
    uwsgi_temp_path $DATA/nginx;
    scgi_temp_path $DATA/nginx;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $ROOT/site;
        location /javascript/ { alias /usr/share/javascript/; }
        location / {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
        }
    }
}
CONF
    nginx -c "$DATA/nginx/nginx.conf" > /dev/null 2>&1 &
    echo $! > "$DATA/nginx.pid"
    # The first request compiles the master page; wait until the site answers.
    for _ in $(seq 60); do
        curl -sf -o /dev/null "http://127.0.0.1:$WEB_PORT/SignIn.axd" && break
        sleep 1
    done
    echo "The page: http://127.0.0.1:$WEB_PORT/Radiology/RadiologyResultEntry.aspx?Module=RAD"
}

stop_host() {
    for name in nginx fastcgi; do
        if [ -f "$DATA/$name.pid" ]; then
            local pid
            pid=$(cat "$DATA/$name.pid")
            kill "$pid" 2> /dev/null || true
            while kill -0 "$pid" 2> /dev/null; do sleep 0.2; done
            rm -f "$DATA/$name.pid"
        fi
    done
}

stop() {
    stop_host
    [ -f "$DATA/pg/PG_VERSION" ] && as_postgres pg_ctl -D "$DATA/pg" -m fast stop > /dev/null 2>&1 || true
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        # Built before the site starts: a new App.dll in site/bin restarts the application.
        dotnet build tests/Tests.vbproj -nologo -v q
        start
        trap stop EXIT
        dotnet test tests/Tests.vbproj -nologo --no-build
        ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
