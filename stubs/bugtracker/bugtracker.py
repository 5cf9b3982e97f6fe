#!/usr/bin/env python3
"""Stand-in for the bug tracker that ErrorReportForm reports to (a server that can't be had here).

Listens on 127.0.0.1 only. GET /newcase answers "CaseNumber=<n>" with a new case number each time;
GET /submit?case=<n>&... records the submitted case, one JSON object a line, in the record file
(and on standard output) and answers "OK".

    python3 bugtracker.py [--port 8025] [--record cases.jsonl]
"""
import argparse
import itertools
import json
import sys
from http.server import BaseHTTPRequestHandler, HTTPServer
from urllib.parse import parse_qs, urlsplit


def serve(port, record):
    case_numbers = itertools.count(1)

    class Tracker(BaseHTTPRequestHandler):
        def do_GET(self):
            url = urlsplit(self.path)
            if url.path == "/newcase":
                self.answer("CaseNumber=%d" % next(case_numbers))
            elif url.path == "/submit":
                case = {name: values[0] for name, values in parse_qs(url.query, keep_blank_values=True).items()}
                line = json.dumps(case)
                with open(record, "a", encoding="utf-8") as cases:
                    cases.write(line + "\n")
                print(line, flush=True)
                self.answer("OK")
            else:
                self.send_error(404)

        def answer(self, text):
            body = text.encode("ascii")
            self.send_response(200)
            self.send_header("Content-Type", "text/plain")
            self.send_header("Content-Length", str(len(body)))
            self.end_headers()
            self.wfile.write(body)

        def log_message(self, *args):
            pass

    HTTPServer(("127.0.0.1", port), Tracker).serve_forever()


if __name__ == "__main__":
    parser = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    parser.add_argument("--port", type=int, default=8025)
    parser.add_argument("--record", default="cases.jsonl")
    arguments = parser.parse_args()
    try:
        serve(arguments.port, arguments.record)
    except KeyboardInterrupt:
        sys.exit(0)
