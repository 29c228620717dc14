#!/usr/bin/env bash
# ./run.sh start: installs what a new Debian machine lacks, starts PostgreSQL with the schema,
#                 builds the site and serves it (Mono's FastCGI server behind nginx).
# ./run.sh test:  the same, then runs the tests.
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$(pwd)
PORT=${PORT:-8080}            # the site's address: http://127.0.0.1:$PORT/
FASTCGI_PORT=$((PORT + 1))
RUN=/tmp/pharmacystore-$PORT

if ! command -v mono >/dev/null || ! command -v fastcgi-mono-server4 >/dev/null || ! command -v nginx >/dev/null ||
   ! command -v pg_ctlcluster >/dev/null || ! command -v x86_64-w64-mingw32-windres >/dev/null; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-complete postgresql nginx-light \
        mono-fastcgi-server4 binutils-mingw-w64-x86-64
fi

# PostgreSQL, with the role, the database and the schema.
read -r version cluster port _ _ datadir _ < <(pg_lsclusters -h | head -1)
if ! pg_isready -q -p $port; then
    # A server that was killed leaves its lock files behind, and its pid may belong to another process now.
    rm -f $datadir/postmaster.pid /var/run/postgresql/.s.PGSQL.$port.lock
    pg_ctlcluster $version $cluster start
fi
as_postgres() { (cd /tmp && su postgres -c "$1"); }
if [ -z "$(as_postgres "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'pharmacy'\"")" ]; then
    as_postgres "psql -c \"CREATE ROLE pharmacy LOGIN PASSWORD 'pharmacy'\" -c 'CREATE DATABASE pharmacy OWNER pharmacy'"
    PGPASSWORD=pharmacy psql -q -h 127.0.0.1 -U pharmacy -d pharmacy -f src/schema.sql
fi

(cd src && npm install --no-audit --no-fund --silent)
dotnet build src/App.vbproj -nologo -v q

# The host: nginx passes every request to fastcgi-mono-server4, which serves src/.
mkdir -p $RUN
pkill -F $RUN/nginx.pid -x nginx 2>/dev/null || true
pkill -F $RUN/mono.pid -f fastcgi-mono-server4 2>/dev/null || true
pidwait -F $RUN/nginx.pid -x nginx 2>/dev/null || true
pidwait -F $RUN/mono.pid -f fastcgi-mono-server4 2>/dev/null || true
cat > $RUN/nginx.conf <<CONF
pid $RUN/nginx.pid;
error_log $RUN/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN; proxy_temp_path $RUN; fastcgi_temp_path $RUN;
    uwsgi_temp_path $RUN; scgi_temp_path $RUN;
    server {
        listen 127.0.0.1:$PORT;
        root $ROOT/src;
        location /App_Data/ { return 404; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
        }
    }
}
CONF
nohup fastcgi-mono-server4 /applications=/:$ROOT/src/ /socket=tcp:127.0.0.1:$FASTCGI_PORT > $RUN/mono.log 2>&1 &
echo $! > $RUN/mono.pid
nginx -c $RUN/nginx.conf
for _ in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:$PORT/Login.aspx && break
    sleep 1
done
echo "Sign-in stand-in: http://127.0.0.1:$PORT/Login.aspx"
echo "Quotation list:   http://127.0.0.1:$PORT/PharmacyStore/QuotationList.aspx"

if [ "${1:-start}" = test ]; then
    SITE_URL=http://127.0.0.1:$PORT/ dotnet test tests/Tests.vbproj -nologo
fi
