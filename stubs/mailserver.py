#!/usr/bin/python3
"""Stand-in for the vendor's mail server, which can't be had here.

An SMTP server on aiosmtpd (Debian's python3-aiosmtpd) that offers STARTTLS with TLS 1.0, as
Mono's SmtpClient speaks it, and AUTH, where it takes any login, since the vendor's account
can't be had. It keeps each message it receives as a file in a maildir (FOLDER/new).

Usage: /usr/bin/python3 stubs/mailserver.py CERT KEY FOLDER [PORT]   (port 465 by default)
"""
import ssl
import sys
import threading

from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult


def any_login(server, session, envelope, mechanism, auth_data):
    return AuthResult(success=True)


def main():
    cert, key, folder = sys.argv[1:4]
    port = int(sys.argv[4]) if len(sys.argv) > 4 else 465
    context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
    context.minimum_version = ssl.TLSVersion.TLSv1
    context.set_ciphers("DEFAULT:@SECLEVEL=0")
    context.load_cert_chain(cert, key)
    controller = Controller(Mailbox(folder), hostname="localhost", port=port, tls_context=context,
                            require_starttls=True, authenticator=any_login)
    controller.start()
    print(f"mail stand-in on localhost:{port}, messages in {folder}/new", flush=True)
    threading.Event().wait()


if __name__ == "__main__":
    main()
