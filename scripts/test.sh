#!/bin/bash
# Builds and starts the site on its own test database, runs the tests in tests/ against it over
# HTTP on 127.0.0.1, and stops what it started. Exits with the tests' result.
set -uo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export PORT=${PORT:-8090} DB_NAME=ipbilling_test RUN_DIR=$ROOT/.run/test
for p in chromium chromium-driver; do
    dpkg -s "$p" >/dev/null 2>&1 || { apt-get update -q && DEBIAN_FRONTEND=noninteractive apt-get install -y -q chromium chromium-driver; break; }
done
"$ROOT/scripts/start.sh" || { "$ROOT/scripts/stop.sh"; exit 1; }
export IPBILLING_URL=http://127.0.0.1:$PORT
export IPBILLING_DB="Host=127.0.0.1;Database=$DB_NAME;Username=ipbilling;Password=ipbilling"
export IPBILLING_LOG=$RUN_DIR/error.log
dotnet test "$ROOT/tests/Tests.vbproj" -nologo "$@"
result=$?
"$ROOT/scripts/stop.sh"
exit $result
