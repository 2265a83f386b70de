#!/usr/bin/env python3
# Stand-in for the maker's news and update servers (news.example, update.example): serves the files of a folder
# on 127.0.0.1. The program reaches it through http_proxy, so a request line carries the whole URL; its host is dropped.
# The update comes over https: the proxy's CONNECT is answered here in TLS, with a certificate for update.example that
# this server makes on its first start (openssl) and adds to the user's Mono trust store (cert-sync --user).
# Usage: server.py PORT FOLDER
import http.server, os, ssl, subprocess, sys, urllib.parse

port, folder = int(sys.argv[1]), sys.argv[2]
tls = os.path.expanduser("~/.cache/jb2008z-stub/")
if not os.path.exists(tls + "cert.pem"):
    os.makedirs(tls, exist_ok=True)
    subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "3650", "-subj", "/CN=update.example",
                    "-addext", "subjectAltName=DNS:update.example", "-keyout", tls + "key.pem", "-out", tls + "cert.pem"],
                   check=True, capture_output=True)
    subprocess.run(["cert-sync", "--user", tls + "cert.pem"], check=True, capture_output=True)
context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
context.load_cert_chain(tls + "cert.pem", tls + "key.pem")


class Handler(http.server.SimpleHTTPRequestHandler):
    def __init__(self, *args, **kwargs):
        super().__init__(*args, directory=folder, **kwargs)

    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)

    def do_CONNECT(self):
        self.send_response(200)
        self.end_headers()
        self.connection = context.wrap_socket(self.connection, server_side=True)
        self.rfile, self.wfile = self.connection.makefile("rb"), self.connection.makefile("wb")
        self.close_connection = False


http.server.ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
