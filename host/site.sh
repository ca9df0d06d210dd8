# Shared by host/start.sh and host/test.sh: builds the site, readies PostgreSQL and a database,
# serves a site folder through fastcgi-mono-server4 behind nginx on 127.0.0.1, and stops all that it
# started when the calling script ends.
RUN=$(mktemp -d)
STARTED_POSTGRES=
MONO_PID=

stop_all() {
    set +e
    [ -f "$RUN/nginx.pid" ] && nginx -p "$RUN" -c "$RUN/nginx.conf" -s stop 2>/dev/null
    [ -n "$MONO_PID" ] && kill "$MONO_PID" 2>/dev/null && wait "$MONO_PID" 2>/dev/null
    [ -n "$STARTED_POSTGRES" ] && pg_ctlcluster $STARTED_POSTGRES stop
    rm -rf "$RUN"
}
trap stop_all EXIT
trap 'exit 130' INT TERM

free_port() {
    python3 -c 'import socket; s = socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])'
}

build() {
    dotnet build src/App.vbproj -nologo -v quiet
}

start_postgres() {
    local cluster
    cluster=$(pg_lsclusters -h | head -1 | awk '{ print $1, $2, $4 }')
    if [ "${cluster##* }" != online ]; then
        STARTED_POSTGRES=${cluster% *}
        pg_ctlcluster $STARTED_POSTGRES start
    fi
}

# create_database NAME: the role linkscript, the database NAME and its schema, each if missing.
create_database() {
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_roles WHERE rolname = 'linkscript'\"" | grep -q 1 ||
        su postgres -c "psql -qc \"CREATE ROLE linkscript LOGIN PASSWORD 'linkscript'\""
    su postgres -c "psql -tAc \"SELECT 1 FROM pg_database WHERE datname = '$1'\"" | grep -q 1 ||
        su postgres -c "createdb -O linkscript $1"
    PGPASSWORD=linkscript PGOPTIONS='-c client_min_messages=warning' \
        psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U linkscript -d "$1" -f src/App_Data/schema.sql
}

# start_site FOLDER PORT: serves FOLDER at http://127.0.0.1:PORT/ and waits until it answers.
start_site() {
    local fastcgi_port
    fastcgi_port=$(free_port)
    fastcgi-mono-server4 /applications=/:"$1" /socket=tcp:127.0.0.1:$fastcgi_port > "$RUN/mono.log" 2>&1 &
    MONO_PID=$!
    sed -e "s/@PORT@/$2/; s/@FASTCGI_PORT@/$fastcgi_port/" host/nginx.conf > "$RUN/nginx.conf"
    nginx -p "$RUN" -c "$RUN/nginx.conf"
    for _ in $(seq 120); do
        [ "$(curl -s -o /dev/null -w '%{http_code}' "http://127.0.0.1:$2/images/black-hosts-12.png")" = 200 ] && return 0
        sleep 1
    done
    echo "The site did not answer on port $2:" >&2
    cat "$RUN/mono.log" >&2
    return 1
}
