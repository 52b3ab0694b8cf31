#!/usr/bin/env bash
# Starts the stand-in for the viewer's web server (serve.py) in the background on 127.0.0.1:443:
# points the host names that the viewer's downloads name (read from src/*.vb) at this machine,
# makes a CA and a certificate for them once (tls/, kept out of git), trusts the CA for Mono,
# copies the viewer's own build in as the published exe and updater, and waits until it answers.
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
root="$(cd "$here/../.." && pwd)"
hosts=$(grep -ohE 'https://[^/"]+/[^"]*/master/' "$root"/src/*.vb | grep -v /blob/ | cut -d/ -f3 | sort -u)
for host in $hosts; do
    grep -qE "^127\.0\.0\.1[[:space:]]+$host\$" /etc/hosts || echo "127.0.0.1 $host" >> /etc/hosts
done
mkdir -p "$here/tls"
cd "$here/tls"
if [ ! -f server.pem ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=Stand-in CA $(date +%s%N)" -keyout ca.key -out ca.pem 2>/dev/null
    printf 'subjectAltName=%s\n' "$(printf 'DNS:%s,' $hosts | sed 's/,$//')" > san.ext
    openssl req -newkey rsa:2048 -nodes -subj "/CN=stand-in" -keyout server.key -out server.csr 2>/dev/null
    openssl x509 -req -in server.csr -CA ca.pem -CAkey ca.key -CAcreateserial -days 3650 -extfile san.ext -out server.pem 2>/dev/null
fi
cert-sync --quiet --user ca.pem
dotnet build "$root/src/App.vbproj" -v q -nologo >/dev/null
cp "$root/src/bin/Debug/net48/DiscordCacheViewer.exe" "$here/files/DiscordCacheViewer.exe"
cp "$root/src/bin/Debug/net48/DiscordCacheViewer.exe" "$here/files/DiscordCacheViewerUpdater.exe"
# One server at a time holds the port, whichever checkout started it.
pkill -f "serve.py server.pem server.key" || true
sleep 0.5
nohup python3 "$here/serve.py" server.pem server.key > "$here/tls/serve.log" 2>&1 &
for _ in $(seq 50); do
    curl -sf --cacert ca.pem "https://$(echo $hosts | cut -d' ' -f1)/master/version.txt" >/dev/null && exit 0
    sleep 0.2
done
echo "the stand-in server did not answer" >&2
exit 1
