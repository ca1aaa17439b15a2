#!/usr/bin/env bash
# Builds and serves the site under Mono's ASP.NET (fastcgi-mono-server4 behind nginx), or runs the tests.
#   ./site.sh install   installs what a new machine lacks (Debian packages)
#   ./site.sh start     builds and starts the site on http://127.0.0.1:$PORT/ (PORT defaults to 8080)
#   ./site.sh stop      stops it
#   ./site.sh test      install, start, run the tests, stop
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD run=$PWD/.run
export PORT=${PORT:-8080} FASTCGI_PORT=${FASTCGI_PORT:-9080}

install() {
  local need=()
  for pkg in mono-fastcgi-server4 nginx chromium chromium-driver; do
    dpkg-query -W -f='${Status}' "$pkg" 2>/dev/null | grep -q 'install ok installed' || need+=("$pkg")
  done
  if [ ${#need[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y "${need[@]}"
  fi
}

build() {
  if [ ! -f src/App_JScript/jquery-3.4.1.min.js ]; then
    mkdir -p "$run/npm"
    (cd "$run/npm" && npm pack --silent jquery@3.4.1 >/dev/null && tar -xzf jquery-3.4.1.tgz package/dist/jquery.min.js)
    cp "$run/npm/package/dist/jquery.min.js" src/App_JScript/jquery-3.4.1.min.js
  fi
  dotnet build src/App.vbproj -nologo -v quiet
}

start() {
  build
  stop
  mkdir -p "$run/tmp"
  cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  include /etc/nginx/mime.types;
  access_log $run/nginx-access.log;
  client_body_temp_path $run/tmp;
  fastcgi_temp_path $run/tmp;
  proxy_temp_path $run/tmp;
  uwsgi_temp_path $run/tmp;
  scgi_temp_path $run/tmp;
  server {
    listen 127.0.0.1:$PORT;
    location /stubs/ { root $root; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME $root/src\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
    }
  }
}
CONF
  setsid fastcgi-mono-server4 /applications=/:"$root/src" /socket=tcp:127.0.0.1:$FASTCGI_PORT \
    > "$run/fastcgi.log" 2>&1 < /dev/null &
  echo $! > "$run/fastcgi.pid"
  nginx -c "$run/nginx.conf" -e "$run/nginx-error.log"
  for _ in $(seq 60); do
    if curl -sf -o /dev/null "http://127.0.0.1:$PORT/help/searchhelp.aspx"; then
      echo "Site up: http://127.0.0.1:$PORT/help/searchhelp.aspx (in a RadWindow: http://127.0.0.1:$PORT/stubs/radwindow.html)"
      return
    fi
    sleep 1
  done
  echo "the site did not answer; see $run" >&2
  return 1
}

stop() {
  [ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -e "$run/nginx-error.log" -s stop 2>/dev/null || true
  [ -f "$run/fastcgi.pid" ] && kill -- "-$(cat "$run/fastcgi.pid")" 2>/dev/null || true
  rm -f "$run/nginx.pid" "$run/fastcgi.pid"
}

test() {
  install
  trap stop EXIT
  start
  dotnet test tests/Tests.vbproj -nologo
}

"${1:-start}"
