# Stand-in for the help desk's SMTP server (smtp.office365.com:587) that SendEmail.Compose_Email
# (Technical Support > Send Help Request) sends to. Debian's python3-aiosmtpd answers on a loopback
# port, as the real server does: it offers STARTTLS and requires it, then requires AUTH (PLAIN or
# LOGIN; the desk's account is taken as given, since the real password is not known here), and
# keeps each message as a file in a Maildir (new/ holds one file per message).
# Usage: receiver.py HOST PORT CERT KEY MAILDIR   (stubs/services.sh starts it)
import asyncio
import ssl
import sys

from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import SMTP, AuthResult

host, port, cert, key, maildir = sys.argv[1:6]
tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(cert, key)
# Mono's SmtpClient asks STARTTLS for TLS 1.0 alone, which OpenSSL 3 serves only at security level 0.
tls.minimum_version = ssl.TLSVersion.TLSv1
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
handler = Mailbox(maildir)
loop = asyncio.new_event_loop()
loop.run_until_complete(loop.create_server(
    lambda: SMTP(handler, hostname="localhost", tls_context=tls, require_starttls=True,
                 auth_required=True, authenticator=lambda *args: AuthResult(success=True)),
    host, int(port)))
loop.run_forever()
