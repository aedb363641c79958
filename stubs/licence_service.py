#!/usr/bin/env python3
"""Stand-in for the licence auth service (an .asmx web service) that NetworkBXpress's activation
calls. It is not the real service: it answers every activation on this machine, and it always
refuses, whatever the key. Listens on 127.0.0.1:8931, where app.config points the
NetworkBXpress_localhost_authservice setting."""
from http.server import BaseHTTPRequestHandler, HTTPServer
import sys


class AuthService(BaseHTTPRequestHandler):
    def do_POST(self):
        self.rfile.read(int(self.headers.get('Content-Length', 0)))
        if not self.path.endswith('/authservice.asmx/activate'):
            self.send_error(404)
            return
        body = ('<?xml version="1.0" encoding="utf-8"?>'
                '<string xmlns="http://tempuri.org/">key refused: this key is not valid.</string>').encode()
        self.send_response(200)
        self.send_header('Content-Type', 'text/xml; charset=utf-8')
        self.send_header('Content-Length', str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, *args):
        pass


if __name__ == '__main__':
    HTTPServer(('127.0.0.1', int(sys.argv[1]) if len(sys.argv) > 1 else 8931), AuthService).serve_forever()
