#!/bin/bash
# Builds the site, starts MariaDB with the schema, Mono's FastCGI server and nginx on 127.0.0.1:8080.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj -nologo -v q
dotnet build example/Example.vbproj -nologo -v q
service mariadb start
mariadb < db/schema.sql
mkdir -p obj
pkill -f fastcgi-mono-server4 || true
nginx -p "$PWD" -c nginx.conf -s stop 2>/dev/null || true
nohup fastcgi-mono-server4 /applications=/:"$PWD/src" /socket=tcp:127.0.0.1:9000 > obj/fastcgi.log 2>&1 &
nginx -p "$PWD" -c nginx.conf
for i in $(seq 60); do curl -sf -o /dev/null http://127.0.0.1:8080/App_Themes/stylesheet-8000.css && break; sleep 1; done
echo "Example: http://127.0.0.1:8080/example/open.ashx?SecurityGroupID=2&MemberType=Security%20Group&SecurityGroupName=Help%20Desk"
