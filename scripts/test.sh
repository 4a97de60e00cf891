#!/usr/bin/env bash
# Builds the project, starts the database and the site (as scripts/start.sh does) and runs the tests against them.
set -euo pipefail
cd "$(dirname "$0")/.."
PORT=${1:-${PORT:-8080}}
bash scripts/start.sh "$PORT"
SITE_URL=http://127.0.0.1:$PORT dotnet test tests/Tests.vbproj -nologo
