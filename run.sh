#!/usr/bin/env bash
# Builds, starts and tests the Dental Ordering Master on this machine.
#   ./run.sh start   build, start PostgreSQL, the FTP server, fastcgi-mono-server4 and nginx on 127.0.0.1:8080
#   ./run.sh stop    stop what start started
#   ./run.sh test    build, start it all on a new database, run the tests, stop it all
set -euo pipefail
cd "$(dirname "$0")"
top=$PWD
run=$top/.run
export MONO_IOMAP=all

build() {
  dotnet build -nologo -v q src/App.vbproj
  dotnet build -nologo -v q stubs/Stubs.vbproj
  npm install --prefix site --no-audit --no-fund --silent
  mkdir -p site/Documents/Temp
}

database() { # $1 = fresh: drop the database first
  local cluster; cluster=$(pg_lsclusters -h | head -n 1 | awk '{print $1" "$2}')
  pg_ctlcluster $cluster start 2>/dev/null || true
  local psql="runuser -u postgres -- psql -q -v ON_ERROR_STOP=1"
  $psql -tc "SELECT 1 FROM pg_roles WHERE rolname = 'dental'" | grep -q 1 \
    || $psql -c "CREATE ROLE dental LOGIN PASSWORD 'dental'"
  [ "${1:-}" = fresh ] && $psql -c "DROP DATABASE IF EXISTS dental WITH (FORCE)"
  if ! $psql -tc "SELECT 1 FROM pg_database WHERE datname = 'dental'" | grep -q 1; then
    $psql -c "CREATE DATABASE dental OWNER dental"
    PGPASSWORD=dental psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U dental -d dental -f db/schema.sql
  fi
}

start() {
  stop
  mkdir -p "$run"
  database "${1:-}"
  # The FTP server's root is the folder the site serves chart pictures from (hospital_settings).
  /usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d site/Images -u dental -P dental >"$run/ftp.log" 2>&1 &
  echo $! >"$run/ftp.pid"
  fastcgi-mono-server4 --applications=/:"$top/site" --socket=tcp:127.0.0.1:9000 >"$run/mono.log" 2>&1 &
  echo $! >"$run/mono.pid"
  cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log off;
  client_body_temp_path $run;
  fastcgi_temp_path $run;
  server {
    listen 127.0.0.1:8080;
    root $top/site;
    location ~ \.(aspx|axd)(/|\$) {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:9000;
    }
    location ~ ^/(bin|Log|Documents)/ { deny all; }
    location ~ \.config\$ { deny all; }
  }
}
CONF
  nginx -c "$run/nginx.conf"
  for i in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:8080/EMR/DentalOrderingMaster.aspx" && break
    sleep 1
  done
}

stop() {
  [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -s stop 2>/dev/null || true
  for p in mono ftp; do
    if [ -f "$run/$p.pid" ]; then
      kill "$(cat "$run/$p.pid")" 2>/dev/null && timeout 15 tail --pid="$(cat "$run/$p.pid")" -f /dev/null || true
    fi
    rm -f "$run/$p.pid"
  done
  return 0
}

case "${1:-}" in
  start)
    build
    start
    echo "Signed in as a stand-in user: http://127.0.0.1:8080/SignIn.aspx?user=ADMIN"
    ;;
  stop) stop ;;
  test)
    build
    dotnet build -nologo -v q tests/Tests.vbproj
    start fresh
    trap stop EXIT
    status=0
    mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll \
      | tee "$run/xunit.log" || status=$?
    sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\).*/\1 \2 \3/p' "$run/xunit.log" \
      | awk '{ print $1 - $2 - $3 " passed, " $2 + $3 " failed" }'
    exit $status
    ;;
  *) echo "usage: $0 start|stop|test"; exit 2 ;;
esac
