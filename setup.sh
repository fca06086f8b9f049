#!/usr/bin/env bash
# Installs what a new machine lacks to build, run and test the project. Safe to run again.
set -euo pipefail
need=()
for p in mono-complete xvfb xauth; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
# scanner: pages drawn and read with System.Drawing (Mono's libgdiplus) and a TrueType font;
# PDFs: PDFsharp's fonts are the DejaVu ones
for p in libgdiplus fonts-dejavu-core; do dpkg -s "$p" >/dev/null 2>&1 || need+=("$p"); done
if [ ${#need[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q
  apt-get install -y -q --no-install-recommends "${need[@]}"
fi

# A local CA and a certificate for localhost: Mono trusts the CA, and its HttpListener serves the
# certificate on the stand-in services' https port (see README).
ca_dir="$HOME/.bravonor-ca"
https_ports="44300"
mkdir -p "$ca_dir" "$HOME/.config/.mono/httplistener"
if [ ! -f "$ca_dir/localhost.pem" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=BravoNor local CA" \
    -keyout "$ca_dir/ca.key" -out "$ca_dir/ca.pem" 2>/dev/null
  openssl req -newkey rsa:2048 -nodes -subj "/CN=localhost" \
    -keyout "$ca_dir/localhost.key" -out "$ca_dir/localhost.csr" 2>/dev/null
  printf 'subjectAltName=DNS:localhost,IP:127.0.0.1\nextendedKeyUsage=serverAuth\n' > "$ca_dir/ext.cnf"
  openssl x509 -req -in "$ca_dir/localhost.csr" -CA "$ca_dir/ca.pem" -CAkey "$ca_dir/ca.key" -CAcreateserial \
    -days 3650 -extfile "$ca_dir/ext.cnf" -out "$ca_dir/localhost.pem" 2>/dev/null
fi
cert-sync --quiet --user "$ca_dir/ca.pem" >/dev/null
for port in $https_ports; do
  openssl x509 -in "$ca_dir/localhost.pem" -outform DER -out "$HOME/.config/.mono/httplistener/$port.cer"
  openssl rsa -in "$ca_dir/localhost.key" -outform PVK -pvk-none -out "$HOME/.config/.mono/httplistener/$port.pvk" 2>/dev/null
done
# Mail and FTP servers for the mail/FTP/crypto tests, on loopback only: dovecot (IMAP 143, POP3 110),
# OpenSMTPD (SMTP 25) delivering into the same Maildir, vsftpd (FTP 21). Test user: bravotest / bravotest.
need=()
for p in dovecot-imapd dovecot-pop3d opensmtpd vsftpd; do
  dpkg -s "$p" >/dev/null 2>&1 || need+=("$p")
done
if [ ${#need[@]} -gt 0 ]; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q
  apt-get install -y -q --no-install-recommends "${need[@]}"
fi
id bravotest >/dev/null 2>&1 || useradd -m -s /bin/bash bravotest
echo 'bravotest:bravotest' | chpasswd
cat > /etc/dovecot/local.conf <<'CONF'
protocols = imap pop3
listen = 127.0.0.1
ssl = no
disable_plaintext_auth = no
mail_location = maildir:~/Maildir
CONF
cat > /etc/smtpd.conf <<'CONF'
listen on 127.0.0.1 port 25
action "local" maildir
match from local for local action "local"
CONF
cat > /etc/vsftpd-bravonor.conf <<'CONF'
listen=YES
listen_address=127.0.0.1
background=YES
anonymous_enable=NO
local_enable=YES
write_enable=YES
local_umask=022
pasv_enable=YES
pasv_min_port=40000
pasv_max_port=40100
seccomp_sandbox=NO
secure_chroot_dir=/var/run/vsftpd/empty
pam_service_name=vsftpd
CONF
mkdir -p /var/run/vsftpd/empty
pidof dovecot >/dev/null || dovecot
pidof smtpd >/dev/null || smtpd
pidof vsftpd >/dev/null || vsftpd /etc/vsftpd-bravonor.conf
