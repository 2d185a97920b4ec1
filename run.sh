#!/usr/bin/env bash
# The site's two commands (see README.md):
#   ./run.sh test    install what is missing, build, start the site, run the tests, stop the site
#   ./run.sh start   install what is missing, build and serve the site on 127.0.0.1 until stopped (Ctrl+C)
set -euo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
PORT=${PORT:-8088}
FCGI_PORT=${FCGI_PORT:-9088}
export MONO_IOMAP=all
export MONO_ENV_OPTIONS=${MONO_ENV_OPTIONS:---debug}

install() {
  local need=""
  for p in mono-complete mono-fastcgi-server4 nginx-light; do
    dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
  done
  if [ -n "$need" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
  fi
  npm ci --no-audit --no-fund
}

build() {
  dotnet build src/App.vbproj -nologo -v q
}

start_site() {
  RUN=$(mktemp -d)
  chmod 755 "$RUN"
  cat > "$RUN/nginx.conf" <<CONF
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log off;
  client_body_temp_path $RUN/body;
  fastcgi_temp_path $RUN/fastcgi;
  proxy_temp_path $RUN/proxy;
  uwsgi_temp_path $RUN/uwsgi;
  scgi_temp_path $RUN/scgi;
  server {
    listen 127.0.0.1:$PORT;
    root $ROOT/src;
    location = /jquery/jquery.min.js { alias $ROOT/node_modules/jquery/dist/jquery.min.js; }
    location = /jqueryui/jquery-ui.min.js { alias $ROOT/node_modules/jquery-ui-dist/jquery-ui.min.js; }
    location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css { alias $ROOT/node_modules/jquery-ui-themes/themes/cupertino/jquery-ui.min.css; }
    location /jqueryui/css/cupertino/images/ { alias $ROOT/node_modules/jquery-ui-themes/themes/cupertino/images/; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$FCGI_PORT;
    }
  }
}
CONF
  fastcgi-mono-server4 /applications=/:"$ROOT/src" /socket=tcp:127.0.0.1:$FCGI_PORT > "$RUN/fastcgi.log" 2>&1 &
  FCGI_PID=$!
  nginx -c "$RUN/nginx.conf"
  trap stop_site EXIT
  trap 'exit 1' INT TERM
  for _ in $(seq 1 60); do
    if curl -s -o /dev/null -w '%{http_code}' "http://127.0.0.1:$PORT/EMR/Antenatalcourse.aspx?pt_no=0&VisitNo=0&DoCode=0&VisitDate=01/01/2026" | grep -q 200; then return 0; fi
    sleep 2
  done
  echo "the site did not start; see $RUN" >&2
  return 1
}

stop_site() {
  [ -f "$RUN/nginx.pid" ] && kill "$(cat "$RUN/nginx.pid")" 2>/dev/null || true
  kill "$FCGI_PID" 2>/dev/null || true
}

case "${1:-}" in
  test)
    install
    build
    dotnet build tests/Tests.vbproj -nologo -v q
    start_site
    PACKAGES=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
    set +e
    SITE_URL="http://127.0.0.1:$PORT" mono "$PACKAGES/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll -parallel none | tee "$RUN/tests.log"
    status=${PIPESTATUS[0]}
    set -e
    awk -F'[:,]' '/Total:/ { print $2 - $4 - $6 - $8 " passed, " $4 + $6 " failed" }' "$RUN/tests.log" | tail -1
    exit "$status"
    ;;
  start)
    install
    build
    start_site
    echo "Serving http://127.0.0.1:$PORT/EMR/Antenatalcourse.aspx?pt_no=P1&VisitNo=V1&DoCode=D1&VisitDate=05/02/2026&MenuName=Antenatal%20Course"
    wait "$FCGI_PID"
    ;;
  *)
    echo "usage: $0 test|start" >&2
    exit 2
    ;;
esac
