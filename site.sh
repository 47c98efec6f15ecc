#!/usr/bin/env bash
# The Doctor Profile site on 127.0.0.1: PostgreSQL, an FTP server for the photos, Mono's FastCGI
# server and nginx, which serves the page and, under /ftp/, the FTP server's folder.
#   ./site.sh test    installs what is needed, builds, starts the site, runs the tests, stops it
#   ./site.sh start   builds and starts the site (creating the database where it is missing)
#   ./site.sh stop    stops it, PostgreSQL too
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
run=$root/run
address=http://127.0.0.1:8080/PP/DrProfile.aspx

install() {
    local packages="mono-complete mono-fastcgi-server4 nginx-light binutils-mingw-w64-x86-64 python3-pyftpdlib postgresql curl"
    if ! dpkg -s $packages >/dev/null 2>&1; then
        apt-get update -qq
        DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages >/dev/null
    fi
}

start_database() {
    pg_ctlcluster 15 main status >/dev/null 2>&1 || pg_ctlcluster 15 main start
    until pg_isready -q -h 127.0.0.1; do sleep 1; done
    if [ -z "$(su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'drprofile'\"")" ]; then
        su postgres -c "psql -qc \"CREATE ROLE drprofile LOGIN PASSWORD 'drprofile'\"" 2>/dev/null || true
        su postgres -c "createdb -O drprofile drprofile"
        PGPASSWORD=drprofile psql -q -h 127.0.0.1 -U drprofile -d drprofile -v ON_ERROR_STOP=1 \
            -f "$root/src/db/schema.sql" -f "$root/src/db/seed.sql"
    fi
}

start() {
    stop
    dotnet build "$root/src/App.vbproj" -nologo -v q
    mkdir -p "$run/ftp"
    start_database
    /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -u portal -P portal -d "$run/ftp" -w >"$run/ftp.log" 2>&1 &
    echo $! >"$run/ftp.pid"
    fastcgi-mono-server4 /applications=/:"$root/site/" /socket=tcp:127.0.0.1:9000 >"$run/fastcgi.log" 2>&1 &
    echo $! >"$run/fastcgi.pid"
    cat >"$run/nginx.conf" <<CONF
user root;
worker_processes 1;
pid $run/nginx.pid;
error_log $run/nginx.log;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    client_max_body_size 20m;
    server {
        listen 127.0.0.1:8080;
        location /ftp/ {
            alias $run/ftp/;
        }
        location / {
            root $root/site;
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:9000;
        }
    }
}
CONF
    nginx -c "$run/nginx.conf"
    for _ in $(seq 60); do
        curl -sf -o /dev/null "$address" && break
        sleep 2
    done
    curl -sf -o /dev/null "$address"
    echo "The Doctor Profile page: $address"
}

stop() {
    [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s stop 2>/dev/null || true
    for name in fastcgi ftp; do
        [ -f "$run/$name.pid" ] && kill "$(cat "$run/$name.pid")" 2>/dev/null || true
        rm -f "$run/$name.pid"
    done
    pg_ctlcluster 15 main stop 2>/dev/null || true
}

case "${1:-}" in
    test)
        install
        start
        trap stop EXIT
        dotnet test "$root/tests/Tests.vbproj" -nologo
        ;;
    start) start ;;
    stop) stop ;;
    *) echo "usage: $0 test|start|stop" >&2; exit 2 ;;
esac
