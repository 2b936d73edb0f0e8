#!/usr/bin/env bash
# Builds and starts the Dietary home on http://127.0.0.1:8080 until stopped (./run.sh),
# or builds it, starts it in the background, runs the tests and stops it again (./run.sh test).
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
run=$root/.run
port=8080
fcgi=9000
mkdir -p "$run/tmp"

# Build: the site, the sign-in stand-in (into the site's bin/ with its registration), jQuery.
dotnet build "$root/src/App.vbproj" -nologo -v q
dotnet build "$root/stubs/Login.vbproj" -nologo -v q
cp "$root/stubs/bin/Login.dll" "$root/stubs/login.aspx.compiled" "$root/src/bin/"
[ -f "$run/npm/node_modules/jquery/dist/jquery.min.js" ] || npm install --silent --no-save --no-package-lock --prefix "$run/npm" jquery@3
mkdir -p "$root/src/Scripts"
cp "$run/npm/node_modules/jquery/dist/jquery.min.js" "$root/src/Scripts/"

# Database: start PostgreSQL; create the role, the database and the schema when missing.
pg_ctlcluster 15 main start 2>/dev/null || service postgresql start
asdb() { su postgres -c "psql -q -v ON_ERROR_STOP=1 $*"; }
[ "$(asdb "-tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'dietary'\"")" = 1 ] || asdb "-c \"CREATE ROLE dietary LOGIN PASSWORD 'dietary'\""
[ "$(asdb "-tAc \"SELECT 1 FROM pg_database WHERE datname = 'dietary'\"")" = 1 ] || asdb "-c \"CREATE DATABASE dietary OWNER dietary\""
export PGPASSWORD=dietary
if [ "$(psql -h 127.0.0.1 -U dietary -d dietary -tAc "SELECT to_regclass('hospital') IS NOT NULL")" != t ]; then
  psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U dietary -d dietary -f "$root/src/App_Data/schema.sql"
fi

# Site: fastcgi-mono-server4 behind nginx, both on 127.0.0.1.
cat > "$run/nginx.conf" <<CONF
worker_processes 1;
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
    access_log $run/nginx-access.log;
    client_body_temp_path $run/tmp/body;
    fastcgi_temp_path $run/tmp/fastcgi;
    proxy_temp_path $run/tmp/proxy;
    uwsgi_temp_path $run/tmp/uwsgi;
    scgi_temp_path $run/tmp/scgi;
    server {
        listen 127.0.0.1:$port;
        root $root/src;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fcgi;
        }
    }
}
CONF
fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:$fcgi > "$run/fastcgi.log" 2>&1 &
mono_pid=$!
nginx -c "$run/nginx.conf"
stop() { nginx -c "$run/nginx.conf" -s stop 2>/dev/null || true; kill "$mono_pid" 2>/dev/null || true; wait "$mono_pid" 2>/dev/null || true; }
trap stop EXIT
for _ in $(seq 60); do
  curl -s -o /dev/null "http://127.0.0.1:$port/Login.aspx" && break
  sleep 1
done

if [ "${1:-}" = test ]; then
  dotnet test "$root/tests" -nologo
else
  echo "Serving http://127.0.0.1:$port/ (Ctrl+C stops it)."
  echo "Sign in through the stand-in: http://127.0.0.1:$port/Login.aspx?UserCode=U1&UserName=NURSE&UserRealName=Ward%20Clerk&Designation=HEAD%20NURSE&HoCode=H1&DoCode=D1"
  echo "then open http://127.0.0.1:$port/Dietary/Default.aspx"
  wait "$mono_pid"
fi
