#!/usr/bin/env bash
# Builds and serves the Pending Department Requests page on this machine:
#   ./site.sh install   Debian packages that are missing (as root)
#   ./site.sh start     build, then PostgreSQL, fastcgi-mono-server4 and nginx on loopback
#   ./site.sh stop      stops them again
#   ./site.sh test      start, the tests in tests/, stop
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD
run=$root/.run

# Settings. PG_PORT must match the connection string in src/web.config.
HOST=${HOST:-127.0.0.1}
WEB_PORT=${WEB_PORT:-8080}
FCGI_PORT=${FCGI_PORT:-9123}
PG_PORT=${PG_PORT:-5433}
PG_DATA=${PG_DATA:-/var/tmp/pending-department-requests-pg}
PG_BIN=${PG_BIN:-/usr/lib/postgresql/15/bin}

install_packages() {
    local missing=()
    command -v mono >/dev/null || missing+=(mono-complete)
    command -v fastcgi-mono-server4 >/dev/null || missing+=(mono-fastcgi-server4)
    command -v nginx >/dev/null || missing+=(nginx)
    command -v llvm-rc-14 >/dev/null || missing+=(llvm-14)
    command -v chromium >/dev/null || missing+=(chromium)
    command -v chromedriver >/dev/null || missing+=(chromium-driver)
    [ -x "$PG_BIN/pg_ctl" ] || missing+=(postgresql)
    if [ ${#missing[@]} -gt 0 ]; then
        apt-get update
        DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
    fi
}

pg() { runuser -u postgres -- "$PG_BIN/$@"; }

start() {
    install_packages
    dotnet build src/App.vbproj
    mkdir -p "$run/tmp" src/App_Data

    if [ ! -d "$PG_DATA" ]; then
        install -d -o postgres -g postgres "$PG_DATA"
        pg initdb -D "$PG_DATA" -A trust -U postgres >/dev/null
        fresh=1
    fi
    pg pg_ctl -D "$PG_DATA" -l "$PG_DATA/server.log" -w \
        -o "-h $HOST -p $PG_PORT -k $PG_DATA" start
    if [ -n "${fresh:-}" ]; then
        pg createdb -h "$HOST" -p "$PG_PORT" pharmacy
        pg psql -q -h "$HOST" -p "$PG_PORT" -d pharmacy -f - < src/App_Data/schema.sql
    fi

    nohup fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:"$HOST:$FCGI_PORT" \
        > "$run/fastcgi.log" 2>&1 &
    echo $! > "$run/fastcgi.pid"

    cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log off;
    client_body_temp_path $run/tmp/body;
    fastcgi_temp_path $run/tmp/fastcgi;
    proxy_temp_path $run/tmp/proxy;
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen $HOST:$WEB_PORT;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass $HOST:$FCGI_PORT;
        }
    }
}
CONF
    nginx -c "$run/nginx.conf"

    # The first request of the page compiles its master page: wait for it to answer.
    for _ in $(seq 60); do
        curl -sf -o /dev/null "http://$HOST:$WEB_PORT/Pharmacy/PendingDepartmentRequest.aspx" && break
        sleep 2
    done
    echo "Sign in at http://$HOST:$WEB_PORT/Login.aspx?HoCode=H1&PHCode=OU1"
}

stop() {
    [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s stop || true
    [ -f "$run/fastcgi.pid" ] && kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
    rm -f "$run/fastcgi.pid"
    [ -f "$PG_DATA/postmaster.pid" ] && pg pg_ctl -D "$PG_DATA" -w stop || true
}

case "${1:-}" in
    install) install_packages ;;
    start) start ;;
    stop) stop ;;
    test) start; trap stop EXIT
        SITE_URL=http://$HOST:$WEB_PORT SITE_DB="Host=$HOST;Port=$PG_PORT;Database=pharmacy;Username=postgres" dotnet test tests ;;
    *) echo "usage: $0 install|start|stop|test" >&2; exit 2 ;;
esac
