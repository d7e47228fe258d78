#!/usr/bin/python3
"""SMTP server for tries and tests of ObtanoSendMail: Debian's aiosmtpd on 127.0.0.1.

Usage: smtp-server.py FOLDER PORT USER PASSWORD
Makes a throwaway certificate (FOLDER/cert.pem) with openssl, offers STARTTLS with it (security
level 0: Mono's TLS client signs with SHA-1), accepts AUTH for USER/PASSWORD only, and keeps each
message received in the maildir FOLDER/maildir. Runs until stopped.
"""
import os, ssl, subprocess, sys, time
from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

folder, port, user, password = sys.argv[1], int(sys.argv[2]), sys.argv[3], sys.argv[4]
cert, key = os.path.join(folder, "cert.pem"), os.path.join(folder, "key.pem")
subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "1", "-subj", "/CN=localhost",
                "-keyout", key, "-out", cert], check=True, capture_output=True)
context = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
context.set_ciphers("DEFAULT:@SECLEVEL=0")
context.load_cert_chain(cert, key)


def authenticate(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=auth_data.login.decode() == user and auth_data.password.decode() == password)


controller = Controller(Mailbox(os.path.join(folder, "maildir")), hostname="127.0.0.1", port=port, tls_context=context,
                        require_starttls=True, authenticator=authenticate, auth_require_tls=True)
controller.start()
print("listening", flush=True)
while True:
    time.sleep(3600)
