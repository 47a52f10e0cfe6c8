#!/usr/bin/env bash
# Builds and runs the Dialysis Plan site on this machine (as root). See README.md.
#   ./run.sh test    install what is missing, load the database, build, start the site, run all the tests, stop it
#   ./run.sh start   the same, but leaves the site running on http://127.0.0.1:8080 and prints the sign-in links
#   ./run.sh stop    stops the site
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
RUN=$ROOT/.run
SITE=$RUN/site
PORT=8080
FCGI_PORT=9090

install() {
    local missing=()
    command -v mono >/dev/null && [ -e /usr/lib/mono/4.5/System.Web.Extensions.dll ] || missing+=(mono-devel)
    command -v fastcgi-mono-server4 >/dev/null || missing+=(mono-fastcgi-server4)
    command -v nginx >/dev/null || missing+=(nginx-light)
    command -v pg_ctlcluster >/dev/null || missing+=(postgresql)
    command -v npm >/dev/null || missing+=(npm)
    command -v curl >/dev/null || missing+=(curl)
    if [ ${#missing[@]} -gt 0 ]; then
        apt-get update -q
        DEBIAN_FRONTEND=noninteractive apt-get install -y -q "${missing[@]}"
    fi
    (cd "$ROOT" && npm install --no-audit --no-fund --silent)
}

database() {
    local cluster
    cluster=$(pg_lsclusters -h | awk 'NR==1 {print $1" "$2}')
    pg_ctlcluster $cluster start >/dev/null 2>&1 || true
    runuser -u postgres -- psql -q -v ON_ERROR_STOP=1 <<'SQL'
DROP DATABASE IF EXISTS dialysis WITH (FORCE);
DROP ROLE IF EXISTS dialysis;
CREATE ROLE dialysis LOGIN PASSWORD 'dialysis';
CREATE DATABASE dialysis OWNER dialysis;
SQL
    PGPASSWORD=dialysis psql -q -v ON_ERROR_STOP=1 -h 127.0.0.1 -U dialysis dialysis -f "$ROOT/db/schema.sql" -f "$ROOT/db/sample.sql"
}

build() {
    rm -rf "$SITE"
    mkdir -p "$SITE/Dialysis" "$SITE/Webservice" "$SITE/logs" "$SITE/jqueryui/js" "$SITE/jqueryui/css/cupertino" "$SITE/CSS"
    dotnet build "$ROOT/src/App.vbproj" -c Release -nologo -v q -o "$SITE/bin"
    dotnet build "$ROOT/stubs/Stubs.vbproj" -c Release -nologo -v q -o "$SITE/bin"
    cp "$ROOT/src/web.config" "$SITE/"
    cp -r "$ROOT/src/Img" "$SITE/"
    cp "$ROOT/src/DialysisPlan.js" "$SITE/Dialysis/"
    cp "$ROOT/src/Webservice/"*.asmx "$SITE/Webservice/"
    local nm=$ROOT/node_modules
    cp "$nm/jquery/dist/jquery.min.js" "$nm/jquery-ui-dist/jquery-ui.min.js" \
       "$nm/jquery-datetimepicker/build/jquery.datetimepicker.full.min.js" "$SITE/jqueryui/js/"
    cp "$nm/jquery-ui-themes/themes/cupertino/jquery-ui.min.css" "$SITE/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
    cp -r "$nm/jquery-ui-themes/themes/cupertino/images" "$SITE/jqueryui/css/cupertino/"
    cp "$nm/jquery-datetimepicker/build/jquery.datetimepicker.min.css" "$SITE/CSS/jquery.datetimepicker.css"
}

start() {
    stop
    cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx-error.log;
events {}
http {
    access_log $RUN/nginx-access.log;
    client_body_temp_path $RUN/tmp; fastcgi_temp_path $RUN/tmp; proxy_temp_path $RUN/tmp;
    include /etc/nginx/mime.types;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / { try_files \$uri @mono; }
        location @mono {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
    mkdir -p "$RUN/tmp"
    setsid fastcgi-mono-server4 /applications=/:"$SITE" /socket=tcp:127.0.0.1:$FCGI_PORT > "$RUN/mono.log" 2>&1 < /dev/null &
    echo $! > "$RUN/mono.pid"
    setsid nginx -c "$RUN/nginx.conf" -p "$RUN" > "$RUN/nginx.log" 2>&1 < /dev/null &
    for _ in $(seq 60); do
        curl -sf -o /dev/null "http://127.0.0.1:$PORT/SignIn.axd?ReturnUrl=/Img/OK.png" && return 0
        sleep 1
    done
    echo "The site did not start: see $RUN/mono.log" >&2
    return 1
}

stop() {
    for p in mono nginx; do
        [ -f "$RUN/$p.pid" ] && kill "$(cat "$RUN/$p.pid")" 2>/dev/null || true
        rm -f "$RUN/$p.pid"
    done
}

links() {
    echo "The site runs on http://127.0.0.1:$PORT. Sign in through the stand-in and open a sample visit:"
    for user in "NURSE1 Anna%20Nurse" "NURSE2 Ben%20Nurse"; do
        read -r code name <<< "$user"
        for visit in "P1001 2" "P1001 1" "P1002 3"; do
            read -r pt no <<< "$visit"
            echo "  $code, visit $no of $pt: http://127.0.0.1:$PORT/SignIn.axd?UserCode=$code&UserName=$name&HoCode=H1&ReturnUrl=%2FDialysis%2FDialysisPlan.aspx%3FPt_No%3D$pt%26VisitNo%3D$no"
        done
    done
    echo "Stop it with: ./run.sh stop"
}

case "${1:-}" in
    test)
        install; database; build; start
        trap stop EXIT
        SITE_URL=http://127.0.0.1:$PORT dotnet test "$ROOT/tests/App.Tests.vbproj" -nologo
        ;;
    start) install; database; build; start; links ;;
    stop) stop ;;
    *) sed -n 2,6p "$0"; exit 2 ;;
esac
