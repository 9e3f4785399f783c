#!/usr/bin/env python3
"""Stand-in for the PHP file host that YAYU.net uploads to (the real one can't be had here).

Start: python3 stubs/yafu_server.py PORT FOLDER [--max-size BYTES] [--blocked EXT,EXT]
Serves on 127.0.0.1. POST index.php takes the multipart field "upload", stores the file in FOLDER
and answers a page with the texts and inputs that FormUpload reads; GET files/NAME gives a stored
file back, GET index.php?del=TOKEN deletes it.
"""
import argparse, hashlib, os, re, secrets, urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

INPUT = '<input name="{}" type="text" class="TextField" size="64" onfocus="this.select()" value="{}" readonly="readonly" />'


def parts(body, boundary):
    """Yields (headers, data) of each part; part headers may end in LF or CRLF."""
    for chunk in body.split(b"--" + boundary)[1:]:
        if chunk.startswith(b"--"):
            break
        head = re.search(rb"\r?\n\r?\n", chunk)
        if head:
            data = chunk[head.end():]
            yield chunk[:head.start()].decode("utf-8", "replace"), data[:-2] if data.endswith(b"\r\n") else data.rstrip(b"\n")


class Handler(BaseHTTPRequestHandler):
    def answer(self, status, body, ctype="text/html; charset=utf-8"):
        self.send_response(status)
        self.send_header("Content-Type", ctype)
        self.send_header("Content-Length", str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def page(self, text):
        self.answer(200, f"<html><body><p>{text}</p></body></html>".encode("utf-8"))

    def do_GET(self):
        url = urllib.parse.urlsplit(self.path)
        name = urllib.parse.unquote(url.path[len("/files/"):]) if url.path.startswith("/files/") else ""
        token = urllib.parse.parse_qs(url.query).get("del", [""])[0]
        if name and os.path.basename(name) == name and os.path.isfile(os.path.join(opts.folder, name)):
            with open(os.path.join(opts.folder, name), "rb") as f:
                self.answer(200, f.read(), "application/octet-stream")
        elif token in deletions:
            os.remove(os.path.join(opts.folder, deletions.pop(token)))
            self.page("Datei gel&ouml;scht")
        else:
            self.answer(404, b"Not found")

    def do_POST(self):
        body = self.rfile.read(int(self.headers.get("Content-Length", 0)))
        boundary = re.search(r"boundary=(\S+)", self.headers.get("Content-Type", ""))
        upload = next((p for p in parts(body, boundary.group(1).encode()) if 'name="upload"' in p[0]), None) if boundary else None
        filename = re.search(r'filename="([^"]*)"', upload[0]) if upload else None
        if not filename or not filename.group(1):
            return self.page("Es wurde keine Datei angegeben")
        name, data = re.split(r"[\\/]", filename.group(1))[-1], upload[1]
        if os.path.splitext(name)[1].lstrip(".").lower() in opts.blocked:
            return self.page("Die Datei durch eine Erweiterung blockiert")
        if not data:
            return self.page("Die hochgeladene Datei ist leer")
        if opts.max_size is not None and len(data) > opts.max_size:
            return self.page("Die hochgeladene Datei ist grösser als die maximale Dateigrösse")
        stored = hashlib.sha256(data).hexdigest()[:16] + "-" + name
        if any(f.startswith(stored[:17]) for f in os.listdir(opts.folder)):
            return self.page("Datei bereits hochgeladen")
        with open(os.path.join(opts.folder, stored), "wb") as f:
            f.write(data)
        token = secrets.token_hex(8)
        deletions[token] = stored
        host = "http://" + self.headers.get("Host", self.server.server_address[0])
        link = host + "/files/" + urllib.parse.quote(stored)
        links = [("Direktlink", "url", link), ("BB-Bildcode", "bb-url", f"[img]{link}[/img]"),
                 ("BB-Vorschaubild", "bb-url", f"[url={link}][img]{link}[/img][/url]"),
                 ("BB-Dateilink", "bb-url", f"[url={link}]{name}[/url]"),
                 ("L&ouml;schlink", "del_link", f"{host}/index.php?del={token}")]
        self.page("Datei erfolgreich hochgeladen</p>" + "".join(
            f'<p><span class="Notice">{label}</span><br />{INPUT.format(field, value)}' for label, field, value in links))


parser = argparse.ArgumentParser()
parser.add_argument("port", type=int)
parser.add_argument("folder")
parser.add_argument("--max-size", type=int)
parser.add_argument("--blocked", type=lambda s: s.lower().split(","), default=[])
opts = parser.parse_args()
deletions = {}
os.makedirs(opts.folder, exist_ok=True)
ThreadingHTTPServer(("127.0.0.1", opts.port), Handler).serve_forever()
