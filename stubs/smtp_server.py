# Stand-in for the user's mail provider: an SMTP server on 127.0.0.1:587 with STARTTLS (TLS 1.0
# accepted, as Mono's SmtpClient offers nothing newer) and AUTH for one account, user "tester" with
# password "secret". Every message it accepts is written whole into the mailbox folder given as the
# first argument, one .eml file each. Run by Debian's /usr/bin/python3 with python3-aiosmtpd.
import logging
import ssl
import sys
import threading
import time
from pathlib import Path

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult, LoginPassword

logging.getLogger("mail.log").setLevel(logging.ERROR)
ACCOUNT = (b"tester", b"secret")
mailbox, cert, key = Path(sys.argv[1]), sys.argv[2], sys.argv[3]


class Mailbox:
    async def handle_DATA(self, server, session, envelope):
        (mailbox / f"{time.time_ns()}.eml").write_bytes(envelope.original_content)
        return "250 Message accepted"


def authenticate(server, session, envelope, mechanism, auth_data):
    given = (auth_data.login, auth_data.password) if isinstance(auth_data, LoginPassword) else None
    return AuthResult(success=given == ACCOUNT, handled=False)


context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
context.set_ciphers("ALL:@SECLEVEL=0")
context.minimum_version = ssl.TLSVersion.TLSv1
context.load_cert_chain(cert, key)
Controller(Mailbox(), hostname="127.0.0.1", port=587, tls_context=context, require_starttls=True,
           authenticator=authenticate, auth_require_tls=True).start()
threading.Event().wait()
