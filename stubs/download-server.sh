#!/usr/bin/env bash
# Stand-in for the download server and the internet check that the Updater reaches, which can't be
# had here: serves VERSION and EXE as https://downloads.example/PCManagerPanel/master/Version and
# .../ManagerPanel.exe through openssl s_server, with a certificate that this machine (and mono)
# trusts, and points downloads.example and www.google.com at this machine in /etc/hosts until it is
# stopped (with SIGTERM or Ctrl-C). Needs root. Usage: stubs/download-server.sh VERSION EXE
set -euo pipefail
version=$1 exe=$(realpath "$2")
state=/var/tmp/managerpanel-download-server
if [ ! -f $state/server.pem ]; then
    mkdir -p $state
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=ManagerPanel test CA" \
        -addext basicConstraints=critical,CA:TRUE -keyout $state/ca.key -out $state/ca.pem 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=downloads.example" -keyout $state/server.key \
        -out $state/server.csr 2>/dev/null
    openssl x509 -req -in $state/server.csr -CA $state/ca.pem -CAkey $state/ca.key -CAcreateserial \
        -days 3650 -extfile <(echo "subjectAltName=DNS:downloads.example") -out $state/server.pem 2>/dev/null
    cp $state/ca.pem /usr/local/share/ca-certificates/managerpanel-test-ca.crt
    update-ca-certificates >/dev/null
    cert-sync --quiet /etc/ssl/certs/ca-certificates.crt
fi
echo "127.0.0.1 downloads.example www.google.com" >> /etc/hosts
site=$(mktemp -d)
mkdir -p "$site/PCManagerPanel/master"
printf '%s' "$version" > "$site/PCManagerPanel/master/Version"
cp "$exe" "$site/PCManagerPanel/master/ManagerPanel.exe"
cd "$site"
openssl s_server -quiet -WWW -accept 443 -cert $state/server.pem -key $state/server.key &
hosts=$(grep -v downloads.example /etc/hosts)
trap 'kill $!; echo "$hosts" > /etc/hosts' EXIT
trap exit INT TERM
wait
