#!/bin/bash
# Installs what the page needs: Mono's ASP.NET, nginx, PostgreSQL, windres (which builds the page's string resource), and the npm packages (jQuery, jQuery UI and its themes).
set -e
cd "$(dirname "$0")/.."
apt-get update
DEBIAN_FRONTEND=noninteractive apt-get install -y mono-devel mono-fastcgi-server4 nginx-light postgresql binutils-mingw-w64-x86-64
npm install --no-audit --no-fund
