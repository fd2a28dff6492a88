#!/usr/bin/env python3
"""Stand-in for the time server that the voice-command program asks for today's date. It answers
every request, proxied or not, with an empty page and its Date header. Usage: dateserver.py PORT"""
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer


class DateHandler(BaseHTTPRequestHandler):
    def answer(self):
        self.send_response(200)  # send_response adds the Date header
        self.send_header("Content-Length", "0")
        self.end_headers()

    do_GET = do_HEAD = do_POST = answer

    def log_message(self, *args):
        pass


ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), DateHandler).serve_forever()
