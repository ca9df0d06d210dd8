#!/bin/bash
# Builds the site and serves it at http://127.0.0.1:${PORT:-8080}/ on the database linkscript,
# until Ctrl+C, which stops all that it started.
set -e
cd "$(dirname "$0")/.."
. host/site.sh
PORT=${PORT:-8080}
build
start_postgres
create_database linkscript
start_site "$PWD/src" "$PORT"
echo "Serving http://127.0.0.1:$PORT/passwords/shared/linkscript.aspx (Ctrl+C stops it)"
wait "$MONO_PID"
