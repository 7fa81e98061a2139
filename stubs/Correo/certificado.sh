#!/usr/bin/env bash
# Certificate of the mail replacement (stubs/Correo): made once for 127.0.0.1 (subjectAltName IP:127.0.0.1) in
# /etc/ssl/correo, and trusted by the system (update-ca-certificates) and by Mono (cert-sync, of
# ca-certificates-mono). Installs the Debian packages it needs when missing. Run as root.
set -euo pipefail
dir=/etc/ssl/correo
need=""
for p in openssl ca-certificates ca-certificates-mono; do dpkg -s $p >/dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need >/dev/null
fi
if [ ! -f $dir/correo.pfx ]; then
  mkdir -p $dir
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj /CN=127.0.0.1 -addext subjectAltName=IP:127.0.0.1 \
    -keyout $dir/correo.key -out $dir/correo.crt 2>/dev/null
  # Mono reads a PKCS#12 file with the older ciphers only.
  openssl pkcs12 -export -in $dir/correo.crt -inkey $dir/correo.key -out $dir/correo.pfx -passout pass: \
    -keypbe PBE-SHA1-3DES -certpbe PBE-SHA1-3DES -macalg sha1
fi
if ! cmp -s $dir/correo.crt /usr/local/share/ca-certificates/correo-127.0.0.1.crt; then
  cp $dir/correo.crt /usr/local/share/ca-certificates/correo-127.0.0.1.crt
  update-ca-certificates >/dev/null
  # The hook of ca-certificates-mono left a renewed certificate (same file name) out of Mono's store.
  cert-sync /etc/ssl/certs/ca-certificates.crt >/dev/null
fi
