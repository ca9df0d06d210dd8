#!/bin/bash
# Builds the site, serves a copy of it on a free loopback port with its own database
# (linkscript_test), runs the tests against it, stops all that it started and exits with the
# tests' status.
set -e
cd "$(dirname "$0")/.."
. host/site.sh
build
start_postgres
create_database linkscript_test
mkdir "$RUN/site"
cp -r src/bin src/images "$RUN/site"
sed 's/Database=linkscript;/Database=linkscript_test;/' src/web.config > "$RUN/site/web.config"
PORT=$(free_port)
start_site "$RUN/site" "$PORT"
set +e
SITE_URL=http://127.0.0.1:$PORT \
TEST_DATABASE="Host=127.0.0.1;Database=linkscript_test;Username=linkscript;Password=linkscript" \
    dotnet test tests/LinkScript.Tests.vbproj --nologo | tee "$RUN/test.log"
status=${PIPESTATUS[0]}
# The closing line in the plain form: "N passed, N failed".
sed -n 's/.* Failed: *\([0-9]*\), Passed: *\([0-9]*\),.*/\2 passed, \1 failed/p' "$RUN/test.log" | tail -1
exit "$status"
