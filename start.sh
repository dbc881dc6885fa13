#!/usr/bin/env bash
# Starts the site built into src/bin: nginx on 127.0.0.1:$PORT (default 8080) in front of the Mono
# FastCGI server on 127.0.0.1:$FASTCGI_PORT (default 9000). Where DATA_FOLDER is set, the site reads
# its data files there instead of src/App_Data. It runs until it is stopped (Ctrl+C or SIGTERM).
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8080}
fastcgi_port=${FASTCGI_PORT:-9000}
run=$(mktemp -d)
cat > "$run/nginx.conf" <<CONF
pid $run/nginx.pid;
error_log $run/error.log;
events {}
http {
    access_log off;
    # The pages are UTF-8 (web.config); Mono's FastCGI server leaves the charset out of their type.
    charset utf-8;
    client_body_temp_path $run/body;
    fastcgi_temp_path $run/fastcgi;
    proxy_temp_path $run/proxy;
    uwsgi_temp_path $run/uwsgi;
    scgi_temp_path $run/scgi;
    server {
        listen 127.0.0.1:$port;
        # As IIS does, the data files and the build output are not served.
        location ~ ^/(App_Data|bin|obj)/ { return 404; }
        # The two plain-markup pages hold no code: nginx serves them as they are.
        location ~ ^/(error/nonsecurityadmin|admin/passwordresetportal/reporting/default)\.aspx\$ {
            root $here/src;
            types {}
            default_type text/html;
        }
        location / {
            include /etc/nginx/fastcgi_params;
            fastcgi_param PATH_INFO "";
            fastcgi_param SCRIPT_FILENAME $here/src\$fastcgi_script_name;
            fastcgi_pass 127.0.0.1:$fastcgi_port;
        }
    }
}
CONF
trap 'kill $(jobs -p) 2>/dev/null; rm -rf "$run"' EXIT
trap 'exit 0' INT TERM
fastcgi-mono-server4 /applications=/:"$here/src" /socket=tcp:127.0.0.1:$fastcgi_port &
nginx -c "$run/nginx.conf" -g 'daemon off;' &
echo "Serving on http://127.0.0.1:$port/"
wait -n
