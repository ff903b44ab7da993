#!/usr/bin/env bash
# Builds, starts and tests the back end and the client host. See README.md.
#   bash run.sh test     installs what is missing, starts MariaDB and the back end, runs every test
#   bash run.sh start    installs what is missing, starts MariaDB and the back end on 127.0.0.1:8080
#   bash run.sh stop     stops the back end
#   bash run.sh client   starts the client host against the running back end
set -euo pipefail
cd "$(dirname "$0")"
root=$(pwd)
web="$root/001_AdoNetDataServicesWeb/src"
state=/tmp/northwind-backend
export MONO_IOMAP=all

install() {
  local missing=()
  command -v mono >/dev/null || missing+=(mono-complete)
  command -v mariadbd >/dev/null || missing+=(mariadb-server)
  command -v nginx >/dev/null || missing+=(nginx)
  command -v fastcgi-mono-server4 >/dev/null || missing+=(mono-fastcgi-server4)
  command -v curl >/dev/null || missing+=(curl)
  if ((${#missing[@]})); then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
  fi
  dotnet build "$root/Tests/Tests.vbproj" -nologo -v q
}

database() {
  service mariadb start >/dev/null
  mysql -u root -e "SET GLOBAL old_mode='UTF8_IS_UTF8MB3,NO_NULL_COLLATION_IDS'"
  mysql -u root < "$web/Northwind.sql"
}

stop() {
  for name in nginx fastcgi; do
    if [[ -f $state/$name.pid ]]; then kill "$(cat "$state/$name.pid")" 2>/dev/null || true; rm -f "$state/$name.pid"; fi
  done
}

start() {
  stop
  mkdir -p "$state"
  cat > "$state/nginx.conf" <<EOF
pid $state/nginx.pid;
error_log $state/nginx-error.log;
events {}
http {
  access_log $state/nginx-access.log;
  client_body_temp_path $state/body;
  fastcgi_temp_path $state/fastcgi;
  proxy_temp_path $state/proxy;
  uwsgi_temp_path $state/uwsgi;
  scgi_temp_path $state/scgi;
  server {
    listen 127.0.0.1:8080;
    root $web;
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param PATH_INFO "";
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_pass 127.0.0.1:9000;
    }
  }
}
EOF
  (cd "$web" && exec fastcgi-mono-server4 /applications=/:"$web" /socket=tcp:127.0.0.1:9000 >"$state/fastcgi.log" 2>&1) &
  echo $! > "$state/fastcgi.pid"
  nginx -c "$state/nginx.conf"
  for _ in $(seq 60); do
    if curl -sf -o /dev/null http://127.0.0.1:8080/WebDataService1.svc/; then echo "back end: http://127.0.0.1:8080/WebDataService1.svc/"; return; fi
    sleep 1
  done
  echo "the back end did not answer; see $state/fastcgi.log" >&2
  return 1
}

case "${1:-}" in
  test)
    install
    database
    start
    trap stop EXIT
    dotnet test "$root/Tests/Tests.vbproj" --no-build -nologo
    ;;
  start)
    install
    database
    start
    ;;
  stop) stop ;;
  client)
    mono "$root/stubs/ClientHost/bin/ClientHost.exe" "${@:2}"
    ;;
  *) sed -n 2,6p "$0"; exit 2 ;;
esac
