#!/usr/bin/env bash
# Mail server for tries of the mail receive (stands in for the customer's POP3/IMAP server): Debian's dovecot on
# loopback only, POP3 on 127.0.0.1:11110 and IMAP on 127.0.0.1:11143, one mailbox user bizcardpro / bizcardpro.
# Usage: bash stubs/TKMP/mailserver.sh [MAIL.eml ...]   (starts it if needed, then puts the given mails in the inbox)
set -euo pipefail
D=/var/tmp/bizcardpro-mail
mkdir -p "$D/run" "$D/mail/bizcardpro/"{new,cur,tmp}
cat > "$D/dovecot.conf" <<CONF
protocols = pop3 imap
listen = 127.0.0.1
base_dir = $D/run
log_path = $D/dovecot.log
ssl = no
disable_plaintext_auth = no
auth_mechanisms = plain login cram-md5 apop
first_valid_uid = 1
mail_location = maildir:$D/mail/%u
pop3_uidl_format = %08Xu%08Xv
passdb {
  driver = passwd-file
  args = scheme=PLAIN username_format=%u $D/users
}
userdb {
  driver = static
  args = uid=nobody gid=nogroup home=$D/mail/%u
}
service pop3-login {
  inet_listener pop3 {
    port = 11110
  }
  inet_listener pop3s {
    port = 0
  }
}
service imap-login {
  inet_listener imap {
    port = 11143
  }
  inet_listener imaps {
    port = 0
  }
}
CONF
echo "bizcardpro:{PLAIN}bizcardpro" > "$D/users"
for f in "$@"; do cp "$f" "$D/mail/bizcardpro/new/$(date +%s%N).$(basename "$f")"; done
chown -R nobody:nogroup "$D/mail"
if ! [ -e "$D/run/master.pid" ] || ! kill -0 "$(cat "$D/run/master.pid")" 2>/dev/null; then
  dovecot -c "$D/dovecot.conf" </dev/null >>"$D/start.log" 2>&1   # the daemon keeps no caller's output open
fi
