#!/usr/bin/python3
"""Stand-in for the program's mail server (smtp.ionos.com:587, STARTTLS, login): Debian's aiosmtpd
listening on 127.0.0.1:587, with STARTTLS on a self-signed certificate for localhost (TLS 1.0
allowed, which Mono's SmtpClient asks for; Mono is made to trust it with cert-sync --user) and any
login accepted. Each mail received is written as a file into the Maildir folder below (in new/).
Run it with Debian's python3: /usr/bin/python3 stubs/correo.py"""
import os
import ssl
import subprocess
import threading

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

carpeta = os.path.join(os.environ.get("TMPDIR", "/tmp"), "recetas-correo")
# Maildir makes tmp/, new/ and cur/ only for a folder that does not exist yet, and the
# certificate below makes the folder first: so they are made here.
for sub in ("tmp", "new", "cur"):
    os.makedirs(os.path.join(carpeta, sub), exist_ok=True)
# One certificate, kept while the folder is. A new one shares its file name in Mono's user store
# with the localhost certificate trusted before: the first sync adds it and then removes the old
# one under that name, which leaves neither, and the second sync adds it.
certificado = os.path.join(carpeta, "localhost.pem")
if not os.path.exists(certificado):
    subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650",
                    "-subj", "/CN=localhost", "-addext", "subjectAltName=DNS:localhost",
                    "-keyout", certificado, "-out", certificado], check=True, capture_output=True)
for _ in range(2):
    subprocess.run(["cert-sync", "--user", certificado], check=True, capture_output=True)

tls = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
tls.minimum_version = ssl.TLSVersion.TLSv1
tls.set_ciphers("DEFAULT:@SECLEVEL=0")
tls.load_cert_chain(certificado)

servidor = Controller(Mailbox(carpeta), hostname="127.0.0.1", port=587, server_hostname="localhost",
                      tls_context=tls, require_starttls=True, auth_require_tls=True,
                      authenticator=lambda *datos: AuthResult(success=True))
servidor.start()
print("correo.py: listening on 127.0.0.1:587, mails in " + os.path.join(carpeta, "new"), flush=True)
threading.Event().wait()
