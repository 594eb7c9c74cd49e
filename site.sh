#!/bin/bash
# site.sh - build the web application (parts 003-009) and run it on this machine under Mono.
#
#   ./site.sh start    build App.dll, lay out the site folder and start it on http://127.0.0.1:$SITE_PORT/
#                      (nginx in front of fastcgi-mono-server4; both bound to 127.0.0.1 only)
#   ./site.sh stop     stop both (pid files in the site folder's App_Data/run)
#   ./site.sh layout   only build and lay out the site folder
#
# Environment: SITE_PORT      HTTP port of nginx            (default 8080)
#              FASTCGI_PORT   port of fastcgi-mono-server4  (default SITE_PORT + 1)
#
# The site folder (site/ beside this script, ignored by git) holds: the markup and static files (css, js,
# csv, images) of parts 003-009 at their virtual path (a file's path under <part>/src), Scripts/md5.js (npm
# package blueimp-md5), DeviceInfo/ (where devices' uploads wait for the importers), bin/ (App.dll, the
# library, App_global.asax.compiled), web.config, Settings.txt, PrecompiledApp.config, and App_Data/ (the
# database, and run files of nginx and the FastCGI server).
# Global.asax.vb declares ASP.global_asax itself, so it is loaded as a precompiled application class
# (PrecompiledApp.config + bin/App_global.asax.compiled) instead of from a Global.asax file.
# Needs: dotnet, mono (6.8), mono-fastcgi-server4, nginx-light, sqlite3, npm.
set -e
ROOT="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
SITE="$ROOT/site"
RUN="$SITE/App_Data/run"
SITE_PORT="${SITE_PORT:-8080}"
FASTCGI_PORT="${FASTCGI_PORT:-$((SITE_PORT + 1))}"

# The database, in one place: the shipped Settings.txt (provider, server, database, ...) and schema, and the
# SQL Server stand-in's data folder (EBIO_SQL_DATA, default the site's App_Data), where database <name> is the
# SQLite file <name>.db; it is created from the schema if absent.
DB_SHIPPED="$ROOT/001_eBioServerLibrary/Database"
DB_SCHEMA="$DB_SHIPPED/eBioServer.sql"
DB_DATA="${EBIO_SQL_DATA:-$SITE/App_Data}"

build() {
    dotnet build "$ROOT/006_ASP/src/App.vbproj" -nologo -v q -clp:ErrorsOnly
}

layout() {
    local out="$ROOT/006_ASP/src/bin/Debug/net48"
    mkdir -p "$SITE/bin" "$RUN" "$SITE/DeviceInfo"
    cp "$out"/*.dll "$SITE/bin/"
    for part in "$ROOT"/00[3-9]_*/src; do
        (cd "$part" && find . \( -name '*.aspx' -o -name '*.ashx' -o -name '*.asmx' -o -name '*.ascx' \
            -o -name '*.css' -o -name '*.js' -o -name '*.csv' -o -name '*.png' -o -name '*.gif' -o -name '*.jpg' \) \
            -exec cp --parents {} "$SITE/" \;)
    done
    # The pages' md5(text) is the npm package blueimp-md5 (package.json), laid out as Scripts/md5.js.
    [ -f "$ROOT/node_modules/blueimp-md5/js/md5.min.js" ] || (cd "$ROOT" && npm ci --no-audit --no-fund > /dev/null)
    mkdir -p "$SITE/Scripts"
    cp "$ROOT/node_modules/blueimp-md5/js/md5.min.js" "$SITE/Scripts/md5.js"
    cp "$ROOT/006_ASP/src/web.config" "$SITE/web.config"
    echo '<precompiledApp version="2" updatable="true"/>' > "$SITE/PrecompiledApp.config"
    echo '<preserve resultType="8" virtualPath="/global.asax" hash="0" filehash="0" flags="150000" assembly="App" type="ASP.global_asax"></preserve>' \
        > "$SITE/bin/App_global.asax.compiled"
    # Settings.txt is kept once written: the application's own settings code may rewrite it.
    [ -f "$SITE/Settings.txt" ] || cp "$DB_SHIPPED/Settings.txt" "$SITE/Settings.txt"
    local db_file="$DB_DATA/$(sed -n '3{s/\r$//;p}' "$SITE/Settings.txt").db"
    if [ ! -f "$db_file" ]; then
        mkdir -p "$DB_DATA"
        rm -f "$db_file.new"
        sqlite3 -bail "$db_file.new" < "$DB_SCHEMA" && mv "$db_file.new" "$db_file"
    fi
}

running() { [ -f "$RUN/$1.pid" ] && kill -0 "$(cat "$RUN/$1.pid")" 2>/dev/null; }

start() {
    if running fastcgi || running nginx; then echo "already running; ./site.sh stop first" >&2; exit 1; fi
    build
    layout
    mkdir -p "$RUN/temp"
    cat > "$RUN/nginx.conf" <<EOF
daemon off;
master_process off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events { worker_connections 64; }
http {
    access_log $RUN/nginx-access.log;
    client_body_temp_path $RUN/temp/body;
    proxy_temp_path $RUN/temp/proxy;
    fastcgi_temp_path $RUN/temp/fastcgi;
    uwsgi_temp_path $RUN/temp/uwsgi;
    scgi_temp_path $RUN/temp/scgi;
    server {
        listen 127.0.0.1:$SITE_PORT;
        root $SITE;
        location / {
            fastcgi_pass 127.0.0.1:$FASTCGI_PORT;
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
        }
    }
}
EOF
    # Mono compiles markup with "vbnc" (stand-in in stubs/); the code joins paths with "\" (MONO_IOMAP).
    (cd "$SITE" && MONO_IOMAP=all PATH="$ROOT/stubs:$PATH" exec fastcgi-mono-server4 \
        /applications=/:"$SITE" /socket=tcp:127.0.0.1:"$FASTCGI_PORT" \
        > "$RUN/fastcgi.log" 2>&1 < /dev/null) &
    echo $! > "$RUN/fastcgi.pid"
    nginx -p "$RUN" -c "$RUN/nginx.conf" > "$RUN/nginx.log" 2>&1 < /dev/null &
    echo $! > "$RUN/nginx.pid"
    for _ in $(seq 1 60); do
        # Any answer from ASP.NET (a 404 for "/") means the application has started.
        if curl -s -I "http://127.0.0.1:$SITE_PORT/" | grep -qi '^X-AspNet-Version'; then
            echo "site running on http://127.0.0.1:$SITE_PORT/ (folder $SITE)"; return 0
        fi
        sleep 1
    done
    echo "site did not answer; see $RUN" >&2; stop; exit 1
}

stop() {
    local name pid
    for name in nginx fastcgi; do
        if running "$name"; then
            pid="$(cat "$RUN/$name.pid")"
            kill "$pid"
            for _ in $(seq 1 20); do kill -0 "$pid" 2>/dev/null || break; sleep 0.5; done
            kill -0 "$pid" 2>/dev/null && kill -9 "$pid"
        fi
        rm -f "$RUN/$name.pid"
    done
    echo "site stopped"
}

case "$1" in
    start) start ;;
    stop) stop ;;
    layout) build; layout ;;
    *) echo "usage: $0 start|stop|layout" >&2; exit 2 ;;
esac
