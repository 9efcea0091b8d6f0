#!/usr/bin/env bash
# Builds the site, creates its database when it is missing, and serves the site on
# http://127.0.0.1:$PORT/ (8080 unless PORT says otherwise) until it is stopped:
# nginx takes the requests and hands them to fastcgi-mono-server4, which runs the site under Mono.
set -euo pipefail
cd "$(dirname "$0")"
root=$PWD/src
port=${PORT:-8080}
dotnet build src/App.vbproj -nologo -v q
[ -f src/App_Data/CRM.db ] || sqlite3 src/App_Data/CRM.db < src/App_Data/CRM.sql
run=$(mktemp -d)
cat > "$run/nginx.conf" <<EOF
daemon off;
master_process off;
pid $run/nginx.pid;
error_log stderr;
events {}
http {
    access_log off;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    server {
        listen 127.0.0.1:$port;
        root $root;
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME \$document_root\$fastcgi_script_name;
            fastcgi_pass unix:$run/fastcgi.socket;
        }
    }
}
EOF
fastcgi-mono-server4 /applications=/:"$root" /socket=unix:"$run/fastcgi.socket" &
fastcgi=$!
nginx -c "$run/nginx.conf" &
web=$!
trap 'kill $web $fastcgi 2>/dev/null; wait; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
echo "Serving http://127.0.0.1:$port/LoanApplicationRequest.aspx?CustomerID=1&SubCustID=1"
wait -n
