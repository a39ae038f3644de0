#!/usr/bin/env bash
# Builds and serves the site (serve.sh), runs the tests against it over HTTP, then stops the site.
set -e
cd "$(dirname "$0")"
port=${PORT:-8080}
mkdir -p .run
bash serve.sh > .run/serve.log 2>&1 &
site=$!
trap 'kill $site 2>/dev/null' EXIT
until curl -sf -o /dev/null "http://127.0.0.1:$port/Dietary/DTPrintPreview.aspx"; do
  kill -0 $site 2>/dev/null || { cat .run/serve.log; exit 1; }
  sleep 1
done
SITE_URL=http://127.0.0.1:$port dotnet test tests
