#!/usr/bin/env bash
# Builds the site and serves it on 127.0.0.1: PostgreSQL, Mono's FastCGI server behind nginx.
# PORT (default 8080) and FASTCGI_PORT (default 9000) set the ports.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8080}
fastcgi=${FASTCGI_PORT:-9000}
run=$root/.run
mkdir -p "$run"

pg_ctlcluster 15 main start 2>/dev/null || true
su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname='pharmacy'\"" | grep -q 1 || bash "$root/db/setup.sh"
dotnet build "$root/src/App.vbproj" -nologo -v q
[ -d "$root/src/node_modules" ] || (cd "$root/src" && npm ci --no-audit --no-fund)

# Stop a site that an earlier start left running.
[ -f "$run/nginx.pid" ] && nginx -c "$run/nginx.conf" -p "$run" -s stop 2>/dev/null || true
[ -f "$run/mono.pid" ] && kill "$(cat "$run/mono.pid")" 2>/dev/null || true
sleep 1

export MONO_IOMAP=all
nohup fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:"$fastcgi" > "$run/mono.log" 2>&1 &
echo $! > "$run/mono.pid"
sed -e "s|@ROOT@|$root/src|g" -e "s|@RUN@|$run|g" -e "s|@PORT@|$port|g" -e "s|@FASTCGI@|$fastcgi|g" \
    "$root/conf/nginx.conf" > "$run/nginx.conf"
nginx -c "$run/nginx.conf" -p "$run"

url=http://127.0.0.1:$port/PharmacyStore/IndentAuthorize2.aspx
for _ in $(seq 60); do
    curl -sf -o /dev/null "http://127.0.0.1:$port/SignIn.aspx" && break
    sleep 1
done
echo "Sign in (stand-in): http://127.0.0.1:$port/SignIn.aspx"
echo "The page: $url"
