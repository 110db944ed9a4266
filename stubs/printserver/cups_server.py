#!/usr/bin/env python3
"""Stand-in for a print server (CUPS) with one printer, which this machine does not have.

Mono prints through libcups: with no printer, PrinterSettings is not valid, and PrintDocument.Print,
the print preview and the page settings' margins all fail with "No printers are installed". A
program started with CUPS_SERVER=127.0.0.1:<port> asks this plain IPP-over-HTTP server instead,
which answers
  CUPS-Get-Default, CUPS-Get-Printers, Get-Printer-Attributes  -> the one printer "HD52-Printer"
  GET /printers/HD52-Printer.ppd                               -> its PPD: A4 (default) and Letter
and any other operation with "operation not supported". Nothing is ever printed: the printer is
there for the page settings and the print preview. It prints one line, when it is ready
("ready <port>").
Usage: cups_server.py [--port 0]   (0: a free port, the one printed)
"""
import argparse
import http.server
import struct
import sys

NAME = "HD52-Printer"

PPD = """*PPD-Adobe: "4.3"
*FormatVersion: "4.3"
*FileVersion: "1.0"
*LanguageVersion: English
*LanguageEncoding: ISOLatin1
*PCFileName: "HD52.PPD"
*Manufacturer: "Generic"
*Product: "(Generic)"
*ModelName: "Generic PostScript Printer"
*ShortNickName: "Generic PostScript Printer"
*NickName: "Generic PostScript Printer"
*PSVersion: "(3010.000) 0"
*LanguageLevel: "3"
*ColorDevice: False
*DefaultColorSpace: Gray
*FileSystem: False
*Throughput: "1"
*LandscapeOrientation: Plus90
*TTRasterizer: Type42
*OpenUI *PageSize/Media Size: PickOne
*OrderDependency: 10 AnySetup *PageSize
*DefaultPageSize: A4
*PageSize A4/A4: "<</PageSize[595 842]>>setpagedevice"
*PageSize Letter/US Letter: "<</PageSize[612 792]>>setpagedevice"
*CloseUI: *PageSize
*OpenUI *PageRegion: PickOne
*OrderDependency: 10 AnySetup *PageRegion
*DefaultPageRegion: A4
*PageRegion A4/A4: "<</PageSize[595 842]>>setpagedevice"
*PageRegion Letter/US Letter: "<</PageSize[612 792]>>setpagedevice"
*CloseUI: *PageRegion
*DefaultImageableArea: A4
*ImageableArea A4/A4: "18 36 577 806"
*ImageableArea Letter/US Letter: "18 36 594 756"
*DefaultPaperDimension: A4
*PaperDimension A4/A4: "595 842"
*PaperDimension Letter/US Letter: "612 792"
*OpenUI *Resolution/Resolution: PickOne
*OrderDependency: 20 AnySetup *Resolution
*DefaultResolution: 300dpi
*Resolution 300dpi/300 DPI: ""
*CloseUI: *Resolution
*DefaultFont: Courier
*Font Courier: Standard "(002.004S)" Standard ROM
"""


def attributo(tag, nome, valore):
    nome = nome.encode()
    return struct.pack(">BH", tag, len(nome)) + nome + struct.pack(">H", len(valore)) + valore


def testo(tag, nome, s):
    return attributo(tag, nome, s.encode())


def intero(tag, nome, n):
    return attributo(tag, nome, struct.pack(">i", n))


def stampante(porta):
    uri = "ipp://localhost:%d/printers/%s" % (porta, NAME)
    return (b"\x04" +
            testo(0x42, "printer-name", NAME) +
            testo(0x45, "printer-uri-supported", uri) +
            testo(0x45, "device-uri", "file:///dev/null") +
            testo(0x41, "printer-info", "HD52 test printer") +
            testo(0x41, "printer-location", "") +
            testo(0x41, "printer-make-and-model", "Generic PostScript Printer") +
            intero(0x23, "printer-state", 3) +
            intero(0x23, "printer-type", 0x801044) +
            attributo(0x22, "printer-is-accepting-jobs", b"\x01") +
            attributo(0x22, "printer-is-shared", b"\x00"))


class Gestore(http.server.BaseHTTPRequestHandler):
    protocol_version = "HTTP/1.1"

    def log_message(self, *a):
        pass

    def rispondi(self, tipo, corpo, stato=200):
        self.send_response(stato)
        self.send_header("Content-Type", tipo)
        self.send_header("Content-Length", str(len(corpo)))
        self.end_headers()
        self.wfile.write(corpo)

    def do_POST(self):
        if self.headers.get("Transfer-Encoding", "") == "chunked":
            corpo = b""
            while True:
                n = int(self.rfile.readline().strip(), 16)
                if n == 0:
                    self.rfile.readline()
                    break
                corpo += self.rfile.read(n)
                self.rfile.readline()
        else:
            corpo = self.rfile.read(int(self.headers.get("Content-Length", "0")))
        operazione, richiesta = struct.unpack(">HI", corpo[2:8])
        porta = self.server.server_address[1]
        if operazione in (0x4001, 0x4002, 0x000B):
            stato, gruppi = 0x0000, stampante(porta)
        else:
            stato, gruppi = 0x0501, b""
        risposta = (struct.pack(">BBHI", 2, 0, stato, richiesta) + b"\x01" +
                    testo(0x47, "attributes-charset", "utf-8") +
                    testo(0x48, "attributes-natural-language", "en") + gruppi + b"\x03")
        self.rispondi("application/ipp", risposta)

    def do_GET(self):
        if self.path.startswith("/printers/" + NAME + ".ppd"):
            self.rispondi("application/vnd.cups-ppd", PPD.encode("latin-1"))
        else:
            self.rispondi("text/plain", b"", 404)


def main():
    ap = argparse.ArgumentParser(description="print server (CUPS) stand-in")
    ap.add_argument("--port", type=int, default=0)
    a = ap.parse_args()
    server = http.server.ThreadingHTTPServer(("127.0.0.1", a.port), Gestore)
    print("ready %d" % server.server_address[1], flush=True)
    try:
        server.serve_forever()
    except KeyboardInterrupt:
        pass


if __name__ == "__main__":
    sys.exit(main())
