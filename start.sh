#!/bin/bash
# Installs what is missing, starts PostgreSQL, creates and loads the database once, builds the site
# and (re)starts the host: Mono's FastCGI server behind nginx, both on 127.0.0.1.
set -e
cd "$(dirname "$0")"

missing=""
for package in mono-fastcgi-server4 nginx-light postgresql curl; do
    dpkg -s "$package" > /dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y $missing
fi

# A disk left by a killed server keeps its pid and socket lock files, whose pid another process may now hold.
if ! pg_isready -q; then
    rm -f /var/run/postgresql/.s.PGSQL.5432.lock
    pg_ctlcluster 15 main start
fi
if ! su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = 'cas'\"" | grep -q 1; then
    su postgres -c "psql -c \"CREATE ROLE cas LOGIN PASSWORD 'cas'\""
    su postgres -c "createdb -O cas cas"
    PGPASSWORD=cas psql -q -h 127.0.0.1 -U cas -d cas -v ON_ERROR_STOP=1 -f db/schema.sql -f db/sample.sql
fi

dotnet build src/App.vbproj

mkdir -p run
for pidfile in run/nginx.pid run/fastcgi.pid; do
    [ -f "$pidfile" ] && kill "$(cat "$pidfile")" 2> /dev/null || true
    rm -f "$pidfile"
done
sleep 1
nohup fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9091 > run/fastcgi.log 2>&1 &
echo $! > run/fastcgi.pid
nginx -p "$PWD/" -c host/nginx.conf

url="http://127.0.0.1:8091/Indent/StoreIssueMarkingDetails.aspx?ReqNo=1"
for i in $(seq 60); do
    curl -sf -o /dev/null "$url" && break
    sleep 1
done
echo "Open $url (sign in with any user id)"
