#!/usr/bin/env bash
# ./run.sh start: builds, starts MariaDB (schema + sample rows), fastcgi-mono-server4 and nginx, prints the address.
# ./run.sh test:  the same on an empty database, runs the tests, then stops what it started.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD mode=${1:-start} run=/tmp/billcancel web=8085 fcgi=9005
packages=(mono-fastcgi-server4 nginx mariadb-server binutils-mingw-w64-x86-64 libjs-jquery curl)
if ! dpkg -s "${packages[@]}" >/dev/null 2>&1; then
  apt-get update && DEBIAN_FRONTEND=noninteractive apt-get install -y "${packages[@]}"
fi
dotnet build src/App.vbproj && dotnet build stubs/Stubs.vbproj
mkdir -p "$run"

started_db=no
if ! mysqladmin ping >/dev/null 2>&1; then
  mkdir -p /run/mysqld && chown mysql: /run/mysqld
  (mysqld_safe --bind-address=127.0.0.1 --port=3306 >"$run/mysqld.log" 2>&1 &)
  for _ in $(seq 60); do mysqladmin ping >/dev/null 2>&1 && break; sleep 1; done
  started_db=yes
fi
mysql -uroot -e "DROP DATABASE IF EXISTS insurance; CREATE DATABASE insurance;
  CREATE USER IF NOT EXISTS 'insurance'@'127.0.0.1' IDENTIFIED BY 'insurance';
  GRANT ALL ON insurance.* TO 'insurance'@'127.0.0.1';"
mysql -uroot insurance <src/App_Data/Schema.sql
[ "$mode" = test ] || mysql -uroot insurance <stubs/SampleData.sql

stop_site() {
  [ -f "$run/nginx.pid" ] && kill "$(cat "$run/nginx.pid")" 2>/dev/null
  pkill -f "fastcgi-mono-server4.*tcp:127.0.0.1:$fcgi"
  sleep 1
}
stop_site || true
(fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:$fcgi >"$run/fastcgi.log" 2>&1 &)
cat >"$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/nginx-error.log;
events {}
http {
  access_log off;
  server {
    listen 127.0.0.1:$web;
    root $root/src;
    location /javascript/ { alias /usr/share/javascript/; }
    location / {
      include /etc/nginx/fastcgi_params;
      fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
      fastcgi_param PATH_INFO "";
      fastcgi_pass 127.0.0.1:$fcgi;
    }
  }
}
CONF
nginx -c "$run/nginx.conf"
for _ in $(seq 60); do curl -sf -o /dev/null "http://127.0.0.1:$web/Login.aspx" && break; sleep 1; done

if [ "$mode" = test ]; then
  trap 'stop_site || true; [ $started_db = no ] || mysqladmin -uroot shutdown' EXIT
  dotnet test tests/Tests.vbproj
else
  echo "Open http://127.0.0.1:$web/Login.aspx?UserCode=ADMIN&ReturnUrl=%2FInsurance%2FBillCancelDetails.aspx%3FRc_No%3D100001"
  echo "(receipts 100001, cheque with a locked bill, and 100002, bank transfer, tallied)"
fi
