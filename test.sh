#!/usr/bin/env bash
# Loads a fresh database, builds and starts the site, and runs every test against both.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
bash "$root/db/setup.sh"
bash "$root/start.sh"
trap 'nginx -c "$root/.run/nginx.conf" -p "$root/.run" -s stop 2>/dev/null; kill "$(cat "$root/.run/mono.pid")" 2>/dev/null' EXIT
dotnet test "$root/tests/Tests.vbproj"
