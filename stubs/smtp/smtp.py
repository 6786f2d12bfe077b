#!/usr/bin/python3
"""Stand-in for the user's mail server: SMTP on 127.0.0.1 port 587 (the port Clip Reader fixes)
with STARTTLS, handing on to Debian's python3-aiosmtpd. It takes any login, as the user's own
account is not here, and saves each message it receives as a file in the folder given.

usage: smtp.py FOLDER CERTIFICATE KEY
"""
import os
import sys
import threading
import time
import ssl

from aiosmtpd.controller import Controller
from aiosmtpd.smtp import AuthResult

folder, certificate, key = sys.argv[1:4]


class SaveMessages:
    async def handle_DATA(self, server, session, envelope):
        with open(os.path.join(folder, "%d.eml" % time.time_ns()), "wb") as message:
            message.write(envelope.original_content)
        return "250 Message accepted for delivery"


def any_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.load_cert_chain(certificate, key)
# Mono's TLS client offers only signature algorithms that OpenSSL's default security level refuses.
context.set_ciphers("DEFAULT:@SECLEVEL=0")
os.makedirs(folder, exist_ok=True)
Controller(SaveMessages(), hostname="127.0.0.1", port=587, tls_context=context,
           require_starttls=True, authenticator=any_login).start()
threading.Event().wait()
