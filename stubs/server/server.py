#!/usr/bin/env python3
# Stand-in for the maker's news and update servers (news.example, update.example): serves the files of a folder
# on 127.0.0.1. The program reaches it through http_proxy, so a request line carries the whole URL; its host is dropped.
# Usage: server.py PORT FOLDER
import http.server, sys, urllib.parse

port, folder = int(sys.argv[1]), sys.argv[2]


class Handler(http.server.SimpleHTTPRequestHandler):
    def __init__(self, *args, **kwargs):
        super().__init__(*args, directory=folder, **kwargs)

    def translate_path(self, path):
        return super().translate_path(urllib.parse.urlsplit(path).path)


http.server.ThreadingHTTPServer(("127.0.0.1", port), Handler).serve_forever()
