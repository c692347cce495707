#!/usr/bin/env python3
"""Stand-in for the SMS gateway (textart.in) that ZenleRio.makehttpurl sends to.

It answers GET /api/sendhttp.php?authkey=...&mobiles=...&message=... and appends each message to
a log file (created when it starts), one line per message: time, mobiles and message, separated by tabs, as received.
Point the gateway's host at it with the /etc/hosts line "127.0.0.1 textart.in".

Usage: python3 stubs/SmsGateway/sms_gateway.py [--port 80] [--log /tmp/sms_gateway.log]
"""
import argparse
import datetime
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, urlsplit


class Handler(BaseHTTPRequestHandler):
    def do_GET(self):
        url = urlsplit(self.path)
        if url.path != "/api/sendhttp.php":
            self.send_error(404)
            return
        query = parse_qs(url.query, keep_blank_values=True)
        mobiles = query.get("mobiles", [""])[0]
        message = query.get("message", [""])[0]
        with open(self.server.log, "a", encoding="utf-8") as log:
            log.write("%s\t%s\t%s\n" % (datetime.datetime.now().isoformat(timespec="seconds"), mobiles, message))
        body = b"sent"
        self.send_response(200)
        self.send_header("Content-Type", "text/plain")
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)


def main():
    parser = argparse.ArgumentParser(description="SMS gateway stand-in")
    parser.add_argument("--port", type=int, default=80)
    parser.add_argument("--log", default="/tmp/sms_gateway.log")
    args = parser.parse_args()
    server = ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
    server.log = args.log
    open(args.log, "a").close()
    print("SMS gateway stand-in on 127.0.0.1:%d, logging to %s" % (args.port, args.log), flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
