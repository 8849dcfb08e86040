#!/usr/bin/env bash
# Starts the stand-ins the program talks to, on this machine:
# - the local Gmail server: Debian's dovecot-imapd on 127.0.0.1:993 (implicit TLS, certificate from
#   a local CA that Mono is made to trust), test account testuser@gmail.com / testpass, the Gmail
#   mailboxes and a few seeded messages (gmail/messages.txt);
# - the licence and account web API stand-in (WebApi) on http://localhost:5095/.
# Build first (dotnet build at the root). Usage: stubs/start-stubs.sh [DIR]; stop: stubs/stop-stubs.sh
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-/tmp/gmail-stub}
"$here/stop-stubs.sh" "$dir" 2>/dev/null || true
rm -rf "$dir" && mkdir -p "$dir/run" "$dir/state" "$dir/home"
chmod 755 "$dir"

# Local CA and a server certificate for localhost; Mono trusts the CA through cert-sync, which
# keeps an older CA of the same name, so that one is removed first.
openssl req -x509 -newkey rsa:2048 -nodes -days 30 -subj "/CN=Local Gmail stand-in CA" \
  -keyout "$dir/ca.key" -out "$dir/ca.crt" 2>/dev/null
openssl req -newkey rsa:2048 -nodes -subj "/CN=localhost" -keyout "$dir/server.key" -out "$dir/server.csr" 2>/dev/null
printf 'subjectAltName=DNS:localhost\nbasicConstraints=CA:FALSE\nextendedKeyUsage=serverAuth\n' > "$dir/ext.cnf"
openssl x509 -req -in "$dir/server.csr" -CA "$dir/ca.crt" -CAkey "$dir/ca.key" -CAcreateserial -days 30 \
  -extfile "$dir/ext.cnf" -out "$dir/server.crt" 2>/dev/null
rm -f "$HOME/.config/.mono/new-certs/Trust/$(openssl x509 -in "$dir/ca.crt" -noout -subject_hash).0"
cert-sync --quiet --user "$dir/ca.crt" >/dev/null


echo 'testuser@gmail.com:{PLAIN}testpass' > "$dir/passwd"
chown -R 65534:65534 "$dir/home"
sed "s#@DIR@#$dir#g" "$here/gmail/dovecot.conf.in" > "$dir/dovecot.conf"
dovecot -c "$dir/dovecot.conf"

user=testuser@gmail.com
for box in "[Gmail]/All Mail" "[Gmail]/Sent Mail" "[Gmail]/Drafts" "[Gmail]/Trash" "[Gmail]/Spam" \
           "[Gmail]/Starred" "[Gmail]/Important" "Work" "Work/Clients"; do
  doveadm -c "$dir/dovecot.conf" mailbox create -u "$user" "$box"
done
# Split messages.txt into messages and save each into its mailbox, marking "seen" ones read.
python3 - "$here/gmail/messages.txt" "$dir" <<'PY'
import sys, subprocess
src, d = sys.argv[1], sys.argv[2]
msgs, cur = [], None
for line in open(src):
    if line.startswith('#'): continue
    if line.startswith('== '):
        words = line[3:].strip()
        seen = words.endswith(' seen')
        cur = [words[:-5] if seen else words, seen, []]
        msgs.append(cur)
    elif cur: cur[2].append(line.rstrip('\n'))
for box, seen, lines in msgs:
    eml = '\r\n'.join(lines).strip() + '\r\n'
    conf = d + '/dovecot.conf'
    subprocess.run(['doveadm', '-c', conf, 'save', '-u', 'testuser@gmail.com', '-m', box], input=eml.encode(), check=True)
    if seen:
        subprocess.run(['doveadm', '-c', conf, 'flags', 'add', '-u', 'testuser@gmail.com', '\\Seen', 'mailbox', box, 'all'], check=True)
PY

webapi=$(ls "$here"/WebApi/bin/*/net48/WebApi.exe | head -n 1)
nohup mono "$webapi" 5095 > "$dir/webapi.log" 2>&1 &
echo $! > "$dir/webapi.pid"
for i in $(seq 1 50); do
  curl -s http://localhost:5095/ >/dev/null 2>&1 && break
  sleep 0.2
done
echo "Stand-ins started: IMAP on localhost:993, web API on http://localhost:5095/ (files in $dir)"
