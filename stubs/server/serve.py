#!/usr/bin/env python3
"""Stand-in for the viewer's web server (a stub, not the real service): serves the files of the
folder beside it, files/, over HTTPS to every host name that start.sh points at this machine. A
request's file is the part of its path after "/master/"; a missing file answers 404 Not Found,
the reason phrase the viewer matches.

Usage: serve.py CERTFILE KEYFILE [PORT]
"""
import http.server, os, ssl, sys

ROOT = os.path.join(os.path.dirname(os.path.abspath(__file__)), "files")


class Handler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        path = self.path.split("?", 1)[0]
        name = path.split("/master/", 1)[1] if "/master/" in path else ""
        file = os.path.normpath(os.path.join(ROOT, name))
        if not name or not file.startswith(ROOT + os.sep) or not os.path.isfile(file):
            self.send_error(404)
            return
        with open(file, "rb") as f:
            body = f.read()
        self.send_response(200)
        self.send_header("Content-Type", "application/octet-stream")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


if __name__ == "__main__":
    server = http.server.ThreadingHTTPServer(("127.0.0.1", int(sys.argv[3]) if len(sys.argv) > 3 else 443), Handler)
    context = ssl.SSLContext(ssl.PROTOCOL_TLS_SERVER)
    context.load_cert_chain(sys.argv[1], sys.argv[2])
    server.socket = context.wrap_socket(server.socket, server_side=True)
    server.serve_forever()
