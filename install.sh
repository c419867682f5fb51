#!/bin/bash
# Installs what the site, its database and its web server need (Debian packages and jQuery from npm).
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
if ! command -v fastcgi-mono-server4 >/dev/null || ! command -v nginx >/dev/null || ! command -v mariadb >/dev/null; then
  apt-get update -q
  apt-get install -y -q mono-complete mono-fastcgi-server4 nginx mariadb-server
fi
npm install --no-audit --no-fund
