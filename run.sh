#!/usr/bin/env bash
# Sets the site up on this machine and runs it on loopback: installs what is missing, builds,
# loads the database (PostgreSQL) with db/schema.sql and db/seed.sql, starts the photo store's
# FTP server (pyftpdlib) and the web host (mono-fastcgi-server4 behind nginx).
#   bash run.sh test    also runs the tests, then stops all it started; non-zero on any failure
#   bash run.sh start   leaves it running and prints the address to open
#   bash run.sh stop    stops what start left running
set -euo pipefail
cd "$(dirname "$0")"
REPO=$(pwd)
STATE=$REPO/.run
WEB_PORT=8080 FCGI_PORT=9000 FTP_PORT=2121

stop() {
    for pidfile in "$STATE"/*.pid; do
        [ -e "$pidfile" ] || continue
        kill "$(cat "$pidfile")" 2>/dev/null || true
        rm -f "$pidfile"
    done
}

if [ "${1:-}" = stop ]; then stop; exit 0; fi
case "${1:-}" in test|start) ;; *) echo "usage: bash run.sh test|start|stop" >&2; exit 2 ;; esac

# Debian's packages, the page's script libraries (npm) and the build (NuGet).
missing=()
for package in mono-complete mono-fastcgi-server4 nginx-light python3-pyftpdlib postgresql; do
    dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
fi
(cd src && npm ci --no-audit --no-fund --loglevel=error)
dotnet build src/App.vbproj -c Release -nologo -v:q

stop
mkdir -p "$STATE" src/PhotoStore

# The database.
cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1 " " $2}')
pg_ctlcluster $cluster start >/dev/null 2>&1 || true
su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'cas'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"CREATE ROLE cas LOGIN PASSWORD 'cas'\""
su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'cas'\"" | grep -q 1 ||
    su postgres -c "createdb -O cas cas"
PGPASSWORD=cas PGOPTIONS='-c client_min_messages=warning' \
    psql -h 127.0.0.1 -U cas -d cas -q -v ON_ERROR_STOP=1 -f db/schema.sql -f db/seed.sql

# The photo store's FTP server, over src/PhotoStore (served by nginx at /PhotoStore).
setsid /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p $FTP_PORT -w -d "$REPO/src/PhotoStore" -u photo -P photo \
    > "$STATE/ftp.log" 2>&1 < /dev/null & echo $! > "$STATE/ftp.pid"

# The web host: ASP.NET under Mono's FastCGI server, nginx in front serving the static files.
cat > "$STATE/nginx.conf" <<CONF
user root;
worker_processes 1;
daemon off;
pid $STATE/nginx.run;
error_log $STATE/nginx-error.log;
events { worker_connections 64; }
http {
    access_log off;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$WEB_PORT;
        root $REPO/src;
        location ~ ^/(node_modules|Img|PhotoStore|Documents)/ { }
        location / {
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
CONF
MONO_IOMAP=all setsid fastcgi-mono-server4 /applications=/:"$REPO/src" /socket=tcp:127.0.0.1:$FCGI_PORT \
    > "$STATE/fastcgi.log" 2>&1 < /dev/null & echo $! > "$STATE/fastcgi.pid"
setsid nginx -c "$STATE/nginx.conf" > "$STATE/nginx.log" 2>&1 < /dev/null & echo $! > "$STATE/nginx.pid"

for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$WEB_PORT/Stubs/SignIn.ashx" && break
    sleep 1
done
curl -sf -o /dev/null "http://127.0.0.1:$WEB_PORT/Stubs/SignIn.ashx"

if [ "$1" = start ]; then
    echo "Open http://127.0.0.1:$WEB_PORT/OP/PatientEditing.aspx?Pt_No=P0001 (sign in with any user code; stop with: bash run.sh stop)"
    exit 0
fi
trap stop EXIT
dotnet test tests/PatientEditing.Tests.vbproj -c Release -nologo
