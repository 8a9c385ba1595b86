#!/usr/bin/env bash
# Builds the site and serves it at http://127.0.0.1:$PORT/: PostgreSQL with src/App_Data/bd.sql
# loaded anew, fastcgi-mono-server4 running src/, and nginx in front of it. Everything it keeps
# lives in .data/.
#   ./run.sh start   builds and starts it all, and leaves it running
#   ./run.sh stop    stops what start started
#   ./run.sh test    starts it all, runs the tests in tests/ against it, stops it; fails when a test fails
set -euo pipefail
cd "$(dirname "$0")"
TOP=$PWD DATA=$PWD/.data
PORT=${PORT:-8080} FCGI_PORT=${FCGI_PORT:-9001}
DB_PORT=$(sed -n 's/.*Port=\([0-9]*\).*/\1/p' src/web.config)
DB=$(sed -n 's/.*Database=\([^;]*\).*/\1/p' src/web.config)
PG=$(ls -d /usr/lib/postgresql/*/bin | sort -V | tail -n 1)
# Mono takes its culture, and so the decimal separator that myTextbox uses, from the locale.
export MONO_IOMAP=all LC_ALL=C.UTF-8

stop() {
    [ -f "$DATA/nginx.pid" ] && kill "$(cat "$DATA/nginx.pid")" 2>/dev/null || true
    pkill -f "fastcgi-mono-server4.exe .*tcp:127.0.0.1:$FCGI_PORT" || true
    [ -f "$DATA/pg/postmaster.pid" ] && su postgres -c "$PG/pg_ctl -D '$DATA/pg' -m fast -w stop" >/dev/null || true
}

start() {
    dotnet build src/App.vbproj -nologo -v q
    (cd src && npm install --no-audit --no-fund --silent)
    stop
    mkdir -p "$DATA"
    if [ ! -d "$DATA/pg" ]; then
        install -d -o postgres "$DATA/pg"
        su postgres -c "$PG/initdb -D '$DATA/pg' -A trust -U postgres" >/dev/null
    fi
    su postgres -c "$PG/pg_ctl -D '$DATA/pg' -o '-p $DB_PORT -k /tmp' -l '$DATA/pg/log' -w start" >/dev/null
    psql -q -h 127.0.0.1 -p "$DB_PORT" -U postgres -c "DROP DATABASE IF EXISTS $DB" -c "CREATE DATABASE $DB"
    psql -q -h 127.0.0.1 -p "$DB_PORT" -U postgres -d "$DB" -v ON_ERROR_STOP=1 -f src/App_Data/bd.sql >/dev/null

    setsid fastcgi-mono-server4 /applications=/:"$TOP/src/" /socket=tcp:127.0.0.1:$FCGI_PORT >"$DATA/fastcgi.log" 2>&1 </dev/null &
    cat >"$DATA/nginx.conf" <<CONF
pid $DATA/nginx.pid;
error_log $DATA/nginx.log;
events {}
http {
    access_log off;
    server {
        listen 127.0.0.1:$PORT;
        root $TOP/src;
        location / {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            fastcgi_index Default.aspx;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
    nginx -c "$DATA/nginx.conf"
    # The first request compiles the pages.
    for _ in $(seq 120); do
        curl -sf -o /dev/null "http://127.0.0.1:$PORT/" && break
        sleep 1
    done
    curl -sf -o /dev/null "http://127.0.0.1:$PORT/" || { echo "the site did not answer; see $DATA/fastcgi.log" >&2; exit 1; }
    echo "The site is running: open http://127.0.0.1:$PORT/ (./run.sh stop stops it)"
}

case "${1:-}" in
    start) start ;;
    stop) stop ;;
    test)
        start
        trap stop EXIT
        SITE_URL="http://127.0.0.1:$PORT/" dotnet test tests/Tests.vbproj -nologo
        ;;
    *) echo "usage: $0 start|stop|test" >&2; exit 2 ;;
esac
