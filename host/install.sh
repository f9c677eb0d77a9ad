#!/bin/bash
# Installs what the page needs: Mono's ASP.NET behind nginx, PostgreSQL, windres (for the page's string resource), Chromium, and the npm packages.
set -e
cd "$(dirname "$0")/.."
apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-devel mono-fastcgi-server4 nginx-light postgresql binutils-mingw-w64-x86-64 chromium
npm install --no-audit --no-fund
