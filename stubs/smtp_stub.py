#!/usr/bin/python3
# Stand-in SMTP server for the 送信 button (gmaile.sendmail), for this machine only: not a mail
# server and no mail leaves it. It listens on 127.0.0.1, offers STARTTLS with a certificate for
# localhost that it makes with openssl when missing and adds to Mono's trusted store
# (cert-sync --user), accepts whatever login the client gives (a plain stand-in for the account
# check), and writes each message it receives, as received, into the mailbox folder named on its
# command line, one .eml file a message. The SMTP protocol is Debian's python3-aiosmtpd.
#   /usr/bin/python3 stubs/smtp_stub.py MAILBOX [PORT]      (PORT: 2587 unless given)
import os
import ssl
import subprocess
import sys
import time

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

here = os.path.dirname(os.path.abspath(__file__))
cert = os.path.join(here, "localhost.crt")
key = os.path.join(here, "localhost.key")
mailbox = os.path.abspath(sys.argv[1])
port = int(sys.argv[2]) if len(sys.argv) > 2 else 2587

# Each certificate gets its own subject: Mono's store files certificates by subject, and
# cert-sync would drop a new one that shares the subject of one it already trusts.
if not os.path.exists(cert):
    subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650",
                    "-subj", "/O=smtp stand-in %d/CN=localhost" % time.time_ns(), "-addext", "subjectAltName=DNS:localhost",
                    "-keyout", key, "-out", cert], check=True, capture_output=True)
subprocess.run(["cert-sync", "--user", cert], check=True, capture_output=True)
os.makedirs(mailbox, exist_ok=True)

tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(cert, key)
# Mono's TLS client signs with older algorithms that OpenSSL's default level refuses.
tls.set_ciphers("DEFAULT:@SECLEVEL=0")


class Mailbox:
    async def handle_DATA(self, server, session, envelope):
        name = os.path.join(mailbox, "%d.eml" % time.time_ns())
        with open(name, "wb") as f:
            f.write(envelope.original_content)
        return "250 OK"


controller = Controller(Mailbox(), hostname="127.0.0.1", port=port, tls_context=tls,
                        require_starttls=True, auth_require_tls=True,
                        authenticator=lambda *args: AuthResult(success=True))
controller.start()
print("smtp stand-in on 127.0.0.1:%d, mailbox %s" % (port, mailbox), flush=True)
try:
    while True:
        time.sleep(3600)
finally:
    controller.stop()
