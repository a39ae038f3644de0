#!/usr/bin/env bash
# Builds the site and serves it on 127.0.0.1:$PORT (8080): nginx in front, Mono's ASP.NET
# through fastcgi-mono-server4 on 127.0.0.1:$FASTCGI_PORT (9000) behind it. Ctrl+C stops both.
set -e
cd "$(dirname "$0")"
root=$PWD port=${PORT:-8080} fastcgi=${FASTCGI_PORT:-9000}
npm install --no-audit --no-fund --silent
dotnet build src/App.vbproj -nologo -v q
[ -f src/App_Data/Dietary.db ] || sqlite3 src/App_Data/Dietary.db < src/App_Data/schema.sql
mkdir -p .run
cat > .run/nginx.conf <<CONF
daemon off;
pid nginx.pid;
events {}
http {
    include /etc/nginx/mime.types;
    access_log off;
    server {
        listen 127.0.0.1:$port;
        root $root/src;
        location = /jqueryui/js/jquery-1.9.0.js { alias $root/node_modules/jquery/jquery.js; }
        location = /jqueryui/js/jquery-ui-1.10.0.custom.js { alias $root/node_modules/jquery-ui/dist/jquery-ui.js; }
        location = /jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css { alias $root/node_modules/jquery-ui/dist/themes/cupertino/jquery-ui.css; }
        location /jqueryui/css/cupertino/images/ { alias $root/node_modules/jquery-ui/dist/themes/cupertino/images/; }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_param PATH_INFO "";
            fastcgi_pass 127.0.0.1:$fastcgi;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null' EXIT
fastcgi-mono-server4 /applications=/:"$root/src/" /socket=tcp:127.0.0.1:$fastcgi &
nginx -p "$root/.run" -c nginx.conf -e stderr &
echo "Serving on http://127.0.0.1:$port/Dietary/DTGlobalAssessmentScoring.aspx?pt_no=P001&VisitNo=V001&VisitDate=2026/12/01&DoCode=D01&type=OP"
wait
