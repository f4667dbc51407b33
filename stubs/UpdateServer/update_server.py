#!/usr/bin/env python3
"""Stand-in for the suite's update web server: serves a folder's files over HTTP on 127.0.0.1.

Usage: update_server.py FOLDER [PORT]   (PORT defaults to 8090)
The real server was a Windows web server, whose paths ignore case: a request for
/PeldeRel/File.dll finds pelderel/file.dll here too.
"""
import functools
import http.server
import os
import sys


class Handler(http.server.SimpleHTTPRequestHandler):
    def translate_path(self, path):
        full = super().translate_path(path)
        if os.path.exists(full):
            return full
        found = self.directory
        for part in os.path.relpath(full, self.directory).split(os.sep):
            names = {n.lower(): n for n in os.listdir(found)} if os.path.isdir(found) else {}
            found = os.path.join(found, names.get(part.lower(), part))
        return found


def main():
    folder = os.path.abspath(sys.argv[1])
    port = int(sys.argv[2]) if len(sys.argv) > 2 else 8090
    handler = functools.partial(Handler, directory=folder)
    with http.server.ThreadingHTTPServer(("127.0.0.1", port), handler) as server:
        print("serving %s on http://127.0.0.1:%d/" % (folder, port), flush=True)
        server.serve_forever()


if __name__ == "__main__":
    main()
