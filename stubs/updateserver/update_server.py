#!/usr/bin/env python3
"""Stand-in for the HD52.3D-S update server (http://www.vendor.example/agg_software/HD52.3D-S/),
which cannot be reached from here.

A plain HTTP server on 127.0.0.1 that the program reaches as its HTTP proxy (Mono's web requests
follow the http_proxy variable), so FormDownload's address stays as it is: the program asks it for
absolute URLs, and it answers any URL ending in
  MyUpdate.dat   -> "' comment" line, then "<zip name>;<version>" (CR LF line ends)
  <zip name>     -> the update zip, holding AutoUpdateSW.exe: a copy of the programs stand-in
                    (stubs/programs, built beside the program as "Firmware Loader.exe")
and anything else with 404. The zip is made at start, in memory. It prints one line when it is
ready ("ready ...") and one per request.
Usage: update_server.py [--port 8052] [--version 1.0.0.1] [--exe FILE] [--rate BYTES_PER_SECOND]
  --port     0 takes a free port, named in the "ready" line
  --version  the version offered (four numbers); the program's own is 1.0.0.0
  --exe      the file packed as AutoUpdateSW.exe (default: src/bin/Debug/net48/Firmware Loader.exe)
  --rate     send the zip this slowly (0, the default: at once), to watch the progress or Cancel
"""
import argparse
import http.server
import io
import os
import sys
import time
import zipfile

ROOT = os.path.dirname(os.path.dirname(os.path.dirname(os.path.abspath(__file__))))


def main():
    ap = argparse.ArgumentParser()
    ap.add_argument("--port", type=int, default=8052)
    ap.add_argument("--version", default="1.0.0.1")
    ap.add_argument("--exe", default=os.path.join(ROOT, "src", "bin", "Debug", "net48", "Firmware Loader.exe"))
    ap.add_argument("--rate", type=int, default=0)
    args = ap.parse_args()

    zip_name = "HD52.3D-S_Ver_%s.zip" % args.version.replace(".", "")
    buf = io.BytesIO()
    with zipfile.ZipFile(buf, "w", zipfile.ZIP_DEFLATED) as z:
        z.write(args.exe, "AutoUpdateSW.exe")
    zip_data = buf.getvalue()
    update_dat = ("' MyUpdate.dat of the update stand-in\r\n%s;%s\r\n" % (zip_name, args.version)).encode("ascii")

    class Handler(http.server.BaseHTTPRequestHandler):
        def do_GET(self):
            if self.path.endswith("/MyUpdate.dat"):
                body = update_dat
            elif self.path.endswith("/" + zip_name):
                body = zip_data
            else:
                self.send_error(404)
                return
            self.send_response(200)
            self.send_header("Content-Type", "application/octet-stream")
            self.send_header("Content-Length", str(len(body)))
            self.end_headers()
            try:
                if args.rate <= 0:
                    self.wfile.write(body)
                else:
                    step = max(1, args.rate // 10)
                    for i in range(0, len(body), step):
                        self.wfile.write(body[i:i + step])
                        self.wfile.flush()
                        time.sleep(step / args.rate)
            except (BrokenPipeError, ConnectionResetError):
                print("client closed %s" % self.path, flush=True)

        def log_message(self, fmt, *a):
            print(fmt % a, flush=True)

    server = http.server.ThreadingHTTPServer(("127.0.0.1", args.port), Handler)
    server.daemon_threads = True
    print("ready on 127.0.0.1:%d, offering %s;%s (%d bytes)" % (server.server_address[1], zip_name, args.version, len(zip_data)),
          flush=True)
    try:
        server.serve_forever()
    except KeyboardInterrupt:
        pass


if __name__ == "__main__":
    sys.exit(main())
