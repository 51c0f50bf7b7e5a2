#!/usr/bin/env bash
# Starts the shop's FTP and web hosts as real servers on this machine, and leaves them running:
# an FTP server (pyftpdlib) on 127.0.0.1:21 and a web server (python3 -m http.server) on
# 127.0.0.1:80, both on one server folder (the first argument, by default in the temp folder).
# Their host names are mapped to 127.0.0.1 in /etc/hosts. A server that already runs is left as it is.
set -e
root=${1:-${TMPDIR:-/tmp}/ebayhelper-servers}
here=$(cd "$(dirname "$0")" && pwd)
hosts="ftp.shop.example www.webhost.example www.ftp-host.example www.templates-host.example templates.example"

grep -q "templates-host.example" /etc/hosts || echo "127.0.0.1 $hosts" >> /etc/hosts

mkdir -p "$root/www/music-shop/Pics" "$root/www/templates-site/ItemTemplates"
touch "$root/www/templates-site/ItemTemplates/TemplatesList.txt"

listening() { (exec 3<>"/dev/tcp/127.0.0.1/$1") 2>/dev/null; }
wait_for() { for _ in $(seq 50); do listening "$1" && return 0; sleep 0.1; done; echo "server on port $1 did not start" >&2; return 1; }

if ! listening 21; then
    echo "FTP server on 127.0.0.1:21, folder $root"
    nohup /usr/bin/python3 "$here/ftpserver.py" "$root" > "$root/ftp.log" 2>&1 &
    wait_for 21
fi
if ! listening 80; then
    echo "web server on 127.0.0.1:80, folder $root/www/templates-site"
    nohup /usr/bin/python3 -m http.server 80 --bind 127.0.0.1 --directory "$root/www/templates-site" > "$root/web.log" 2>&1 &
    wait_for 80
fi
