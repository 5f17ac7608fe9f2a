#!/bin/bash
# Builds the package billing screen and starts it on this machine: PostgreSQL with the schema,
# the site laid out as a precompiled application, fastcgi-mono-server4 behind nginx on 127.0.0.1.
# Settings (environment): PORT (8080), FCGI_PORT (PORT+1000), DB_NAME (ipbilling), HOCODE (H01),
# RUN_DIR (.run). scripts/stop.sh stops what this started.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
PORT=${PORT:-8080}
FCGI_PORT=${FCGI_PORT:-$((PORT + 1000))}
DB_NAME=${DB_NAME:-ipbilling}
DB_USER=ipbilling
DB_PASS=ipbilling
HOCODE=${HOCODE:-H01}
RUN=${RUN_DIR:-$ROOT/.run}
SITE=$RUN/site
mkdir -p "$RUN"

# Debian packages the program needs.
need=""
for p in mono-runtime mono-devel mono-fastcgi-server4 nginx-light postgresql curl; do
    dpkg -s "$p" >/dev/null 2>&1 || need="$need $p"
done
command -v npm >/dev/null || need="$need npm"
if [ -n "$need" ]; then
    apt-get update -q
    DEBIAN_FRONTEND=noninteractive apt-get install -y -q $need
fi

# Build.
dotnet build "$ROOT/src/App.vbproj" -c Release -nologo -v q -clp:ErrorsOnly
OUT=$ROOT/src/bin/Release/net48

# PostgreSQL: the cluster, the role, the database and the schema.
PGVER=$(ls /etc/postgresql | sort -n | tail -1)
pg_ctlcluster "$PGVER" main status >/dev/null 2>&1 || pg_ctlcluster "$PGVER" main start
until su postgres -c "psql -qtAc 'select 1'" >/dev/null 2>&1; do sleep 1; done
su postgres -c "psql -qtAc \"select 1 from pg_roles where rolname='$DB_USER'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"create role $DB_USER login password '$DB_PASS'\""
su postgres -c "psql -qtAc \"select 1 from pg_database where datname='$DB_NAME'\"" | grep -q 1 ||
    su postgres -c "psql -qc \"create database $DB_NAME owner $DB_USER\""
PGOPTIONS="-c client_min_messages=warning" PGPASSWORD=$DB_PASS psql -q -h 127.0.0.1 -U "$DB_USER" -d "$DB_NAME" -v ON_ERROR_STOP=1 -f "$ROOT/db/schema.sql"
# The session's hospital (HOCODE), with two decimals, unless the database has it already.
echo "INSERT INTO hospital (ho_code) VALUES (:'hocode') ON CONFLICT DO NOTHING;" |
    PGPASSWORD=$DB_PASS psql -q -h 127.0.0.1 -U "$DB_USER" -d "$DB_NAME" -v ON_ERROR_STOP=1 -v hocode="$HOCODE"

# The site: static tree, markup pages, bin/ with the assembly, web.config with the settings.
rm -rf "$SITE"
cp -r "$ROOT/site" "$SITE"
cp -r "$ROOT/src/TariffCodingV2" "$SITE/"
cp "$OUT"/*.dll "$OUT"/*.pdb "$SITE/bin/"
sed -i -e "s#@HOCODE@#$HOCODE#" -e "s#@LOGFILE@#$RUN/error.log#" \
    -e "s#@CONNECTION@#Host=127.0.0.1;Port=5432;Database=$DB_NAME;Username=$DB_USER;Password=$DB_PASS#" "$SITE/web.config"

# Front-end libraries from the npm registry (not committed), copied where the markup links them:
# jQuery and jQuery UI for ~/IP/IpPackageBilling.aspx, and jQuery 1.11.2, Bootstrap and Font Awesome
# under webresources/ for TariffCodingV2. Two folders, since the two pages want other jQuery versions.
npm install --prefix "$RUN/npm" --no-audit --no-fund --loglevel=error jquery@3.8.0 jquery-ui-dist@1.13.3 >/dev/null
npm install --prefix "$RUN/npm-webresources" --no-audit --no-fund --loglevel=error jquery@1.11.2 bootstrap@3.4.1 font-awesome@4.7.0 >/dev/null
NM=$RUN/npm/node_modules
mkdir -p "$SITE/js" "$SITE/jqueryui/css/cupertino"
cp "$NM/jquery/dist/jquery.min.js" "$SITE/js/jquery.min.js"
cp "$NM/jquery-ui-dist/jquery-ui.min.js" "$SITE/jqueryui/jquery-ui.min.js"
cp "$NM/jquery-ui-dist/jquery-ui.min.css" "$SITE/jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
cp -r "$NM/jquery-ui-dist/images" "$SITE/jqueryui/css/cupertino/"
NM=$RUN/npm-webresources/node_modules WR=$SITE/webresources
mkdir -p "$WR/js" "$WR/css" "$WR/fonts"
cp "$NM/jquery/dist/jquery.js" "$WR/js/jquery-1.11.2.js"
cp "$NM/bootstrap/dist/js/bootstrap.min.js" "$WR/js/"
cp "$NM/bootstrap/dist/css/bootstrap.min.css" "$NM/font-awesome/css/font-awesome.min.css" "$WR/css/"
cp "$NM"/bootstrap/dist/fonts/* "$NM"/font-awesome/fonts/* "$WR/fonts/"

# Roslyn's vbc.exe (NuGet) for the stand-in stubs/vbnc, which compiles TariffCodingV2's markup.
dotnet restore "$ROOT/stubs/vbnc.proj" -nologo -v q

# Servers.
"$ROOT/scripts/stop.sh" >/dev/null 2>&1 || true
: > "$RUN/error.log"
MONO_IOMAP=all MONO_ENV_OPTIONS=--debug PATH="$ROOT/stubs:$PATH" \
    setsid fastcgi-mono-server4 /applications=/:"$SITE"/ /socket=tcp:127.0.0.1:"$FCGI_PORT" \
    > "$RUN/fastcgi.log" 2>&1 < /dev/null &
echo $! > "$RUN/fastcgi.pid"
mkdir -p "$RUN/nginx"
cat > "$RUN/nginx.conf" <<CONF
daemon off;
pid $RUN/nginx.pid;
error_log $RUN/nginx/error.log;
events {}
http {
    access_log off;
    client_body_temp_path $RUN/nginx/body;
    fastcgi_temp_path $RUN/nginx/fastcgi;
    proxy_temp_path $RUN/nginx/proxy;
    uwsgi_temp_path $RUN/nginx/uwsgi;
    scgi_temp_path $RUN/nginx/scgi;
    server {
        listen 127.0.0.1:$PORT;
        root $SITE;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$FCGI_PORT;
        }
    }
}
CONF
setsid nginx -c "$RUN/nginx.conf" > "$RUN/nginx/out.log" 2>&1 < /dev/null &

URL=http://127.0.0.1:$PORT/IP/IpPackageBilling.aspx
for _ in $(seq 1 120); do
    code=$(curl -s -o /dev/null -w '%{http_code}' "$URL" || true)
    [ "$code" = 200 ] && break
    sleep 1
done
[ "$code" = 200 ] || { echo "the page did not answer (HTTP $code); see $RUN/fastcgi.log" >&2; exit 1; }
echo "Started: $URL"
