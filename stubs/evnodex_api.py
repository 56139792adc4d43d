#!/usr/bin/env python3
"""Stand-in for the EvnoDex service, which can't be had here.

Serves the service's protocol (HTTP GET <base><method>?username=..&password=.., JSON answers) from a
data folder, read anew on every call:
  accounts.json            {"<username>": "<password>", ...}
  support.json             {"phone", "email", "website", "supportsite"}   answers `support`
  version.json             {"version", "api"}                             answers `version`
  programs.json            [{"guid", "name", "region", "startDateUTC", "endDateUTC",
                             "numberOfRetries", "audio": [{"filename"}]}] answers `programs`
  audio/<guid>/<filename>  the bytes of a segment, for `audio&program=<guid>&segment=<index>`
Every call checks the username and password (401 when wrong); an unknown method, program or segment,
or a segment whose file is missing, is 404.

Usage: python3 evnodex_api.py PORT DATA_FOLDER
"""
import json
import os
import sys
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer
from urllib.parse import parse_qs, urlparse


class EvnoDexHandler(BaseHTTPRequestHandler):
    data_folder = "."

    def read_json(self, name):
        with open(os.path.join(self.data_folder, name), encoding="utf-8") as f:
            return json.load(f)

    def answer(self, status, body, content_type):
        self.send_response(status)
        self.send_header("Content-Type", content_type)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def refuse(self, status, message):
        self.answer(status, message.encode(), "text/plain; charset=utf-8")

    def do_GET(self):
        url = urlparse(self.path)
        query = {name: values[0] for name, values in parse_qs(url.query).items()}
        accounts = self.read_json("accounts.json")
        username = query.get("username", "")
        if username not in accounts or accounts[username] != query.get("password"):
            return self.refuse(401, "wrong username or password")
        method = url.path.rstrip("/").rsplit("/", 1)[-1]
        if method in ("support", "version", "programs"):
            body = json.dumps(self.read_json(method + ".json")).encode()
            return self.answer(200, body, "application/json")
        if method != "audio":
            return self.refuse(404, "unknown method " + method)
        guid = query.get("program")
        program = next((p for p in self.read_json("programs.json") if p["guid"] == guid), None)
        if program is None:
            return self.refuse(404, "unknown program")
        segments = program.get("audio") or []
        index = query.get("segment", "")
        if not index.isdigit() or int(index) >= len(segments):
            return self.refuse(404, "unknown segment")
        path = os.path.join(self.data_folder, "audio", guid, segments[int(index)]["filename"])
        if not os.path.isfile(path):
            return self.refuse(404, "segment file missing")
        with open(path, "rb") as f:
            return self.answer(200, f.read(), "application/octet-stream")


def main():
    if len(sys.argv) != 3:
        sys.exit("usage: evnodex_api.py PORT DATA_FOLDER")
    EvnoDexHandler.data_folder = sys.argv[2]
    server = ThreadingHTTPServer(("127.0.0.1", int(sys.argv[1])), EvnoDexHandler)
    print("EvnoDex stand-in serving", sys.argv[2], "on port", sys.argv[1], flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
