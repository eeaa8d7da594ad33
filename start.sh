#!/usr/bin/env bash
# Starts the site at http://127.0.0.1:8080/: MariaDB with the schema, the build, and
# fastcgi-mono-server4 behind nginx. "./start.sh stop" stops what it started.
set -e
cd "$(dirname "$0")"
top=$PWD
run=$top/run
mkdir -p "$run/tmp"

if [ "$1" = stop ]; then
    [ -f "$run/nginx.pid" ] && nginx -c "$top/nginx.conf" -p "$run/" -s stop 2>/dev/null || true
    [ -f "$run/fastcgi.pid" ] && kill "$(cat "$run/fastcgi.pid")" 2>/dev/null || true
    rm -f "$run/fastcgi.pid"
    /etc/init.d/mariadb stop >/dev/null 2>&1 || true
    exit 0
fi

need=""
command -v mysqld >/dev/null || need="$need mariadb-server"
command -v mono >/dev/null || need="$need mono-complete"
command -v fastcgi-mono-server4 >/dev/null || need="$need mono-fastcgi-server4"
command -v nginx >/dev/null || need="$need nginx-light"
if [ -n "$need" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi

mysqladmin ping >/dev/null 2>&1 || /etc/init.d/mariadb start >/dev/null
if ! mysql -uroot -e "USE alrovik_sistema2" 2>/dev/null; then
    mysql -uroot <<'SQL'
CREATE DATABASE alrovik_sistema2 CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'alrovik'@'localhost' IDENTIFIED BY 'alrovik';
CREATE USER IF NOT EXISTS 'alrovik'@'127.0.0.1' IDENTIFIED BY 'alrovik';
GRANT ALL ON alrovik_sistema2.* TO 'alrovik'@'localhost';
GRANT ALL ON alrovik_sistema2.* TO 'alrovik'@'127.0.0.1';
SQL
    mysql -uroot alrovik_sistema2 < db/alrovik.sql
else
    # A database made before profesionales had its email column gets it.
    mysql -uroot alrovik_sistema2 -e "ALTER TABLE profesionales ADD COLUMN IF NOT EXISTS email VARCHAR(100) AFTER tel_movil"
fi

dotnet build src/Alrovik.vbproj -nologo -v q

if ! [ -f "$run/fastcgi.pid" ] || ! kill -0 "$(cat "$run/fastcgi.pid")" 2>/dev/null; then
    nohup fastcgi-mono-server4 /applications=/:"$top/src" /socket=tcp:127.0.0.1:9000 \
        > "$run/fastcgi.log" 2>&1 &
    echo $! > "$run/fastcgi.pid"
fi
if ! [ -f "$run/nginx.pid" ] || ! kill -0 "$(cat "$run/nginx.pid")" 2>/dev/null; then
    nginx -c "$top/nginx.conf" -p "$run/"
fi
for i in $(seq 1 60); do
    case "$(curl -s -o /dev/null -w '%{http_code}' http://127.0.0.1:8080/)" in 000|502) sleep 1 ;; *) break ;; esac
done
echo "Alrovik: http://127.0.0.1:8080/"
