#!/usr/bin/env bash
# Starts PostgreSQL (creating the emr database from the schema and the stubs data the first time), builds the site
# and serves it on http://127.0.0.1:8080 through nginx and mono-fastcgi-server4, which go on running in the background.
set -euo pipefail
cd "$(dirname "$0")"
mkdir -p run

read -r pg_version pg_cluster _ < <(pg_lsclusters -h)
pg_ctlcluster "$pg_version" "$pg_cluster" status > /dev/null || pg_ctlcluster "$pg_version" "$pg_cluster" start
admin() { runuser -u postgres -- psql -qtAX -v ON_ERROR_STOP=1 -c "$1"; }
[ -n "$(admin "SELECT 1 FROM pg_roles WHERE rolname = 'emr'")" ] || admin "CREATE ROLE emr LOGIN PASSWORD 'emr'"
if [ -z "$(admin "SELECT 1 FROM pg_database WHERE datname = 'emr'")" ]; then
    admin "CREATE DATABASE emr OWNER emr"
    PGPASSWORD=emr psql -h localhost -U emr -d emr -qX -v ON_ERROR_STOP=1 -f src/App_Data/schema.sql -f stubs/data.sql
fi

npm ci --no-audit --no-fund --silent
mkdir -p src/js src/CSS src/jqueryui/css
cp node_modules/jquery/dist/jquery.min.js node_modules/jquery-ui/dist/jquery-ui.min.js \
   node_modules/jquery-datetimepicker/build/jquery.datetimepicker.full.min.js src/js/
cp node_modules/jquery-datetimepicker/build/jquery.datetimepicker.min.css src/CSS/jquery.datetimepicker.css
rm -rf src/jqueryui/css/cupertino
cp -r node_modules/jquery-ui/dist/themes/cupertino src/jqueryui/css/cupertino
mv src/jqueryui/css/cupertino/jquery-ui.css src/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css

dotnet build stubs/Stubs.vbproj -nologo -v:q
dotnet build src/App.vbproj -nologo -v:q

if [ -f run/fastcgi.pid ]; then kill "$(cat run/fastcgi.pid)" 2> /dev/null || true; fi
if [ -f run/nginx.pid ]; then nginx -p "$PWD/" -c "$PWD/deploy/nginx.conf" -s stop 2> /dev/null || true; fi
sleep 1
setsid fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > run/fastcgi.log 2>&1 < /dev/null &
echo $! > run/fastcgi.pid
nginx -p "$PWD/" -c "$PWD/deploy/nginx.conf"
for _ in $(seq 60); do
    curl -sf -o /dev/null http://127.0.0.1:8080/SignIn.aspx && break
    sleep 1
done
echo "Serving http://127.0.0.1:8080/EMR/DischargeInvestigation.aspx"
