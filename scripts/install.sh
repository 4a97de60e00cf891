#!/usr/bin/env bash
# Installs what a fresh machine lacks: Mono's ASP.NET host, nginx, PostgreSQL, windres for the
# page's string resource, Chromium and its driver for the browser test, and the page's client script from npm.
set -euo pipefail
cd "$(dirname "$0")/.."
apt-get update -q
DEBIAN_FRONTEND=noninteractive apt-get install -y -q mono-devel mono-fastcgi-server4 nginx-light \
    postgresql binutils-mingw-w64-x86-64 chromium chromium-driver
(cd src && npm ci --no-audit --no-fund)
