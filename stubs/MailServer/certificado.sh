#!/usr/bin/env bash
# For the mail stand-in (MailServer.exe): makes bin/localhost.pfx, a self-signed certificate for the host
# name "localhost" (no password, in a PKCS#12 form Mono reads), when it is missing, and adds it to the
# current user's Mono trust store (cert-sync --user), which SmtpClient checks with EnableSsl.
set -euo pipefail
cd "$(dirname "$0")/../.."
mkdir -p bin
if [ ! -f bin/localhost.pfx ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 365 -subj /CN=localhost -addext subjectAltName=DNS:localhost \
    -keyout bin/localhost.key -out bin/localhost.crt 2>/dev/null
  openssl pkcs12 -export -in bin/localhost.crt -inkey bin/localhost.key -out bin/localhost.pfx -passout pass: \
    -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1
fi
# Mono's BTLS store names a certificate by its subject's hash, so cert-sync would add this one and then remove
# an older "localhost" one under the same file name: drop the older first.
rm -f "$HOME/.config/.mono/new-certs/Trust/$(openssl x509 -in bin/localhost.crt -noout -hash)".*
cert-sync --user bin/localhost.crt >/dev/null
