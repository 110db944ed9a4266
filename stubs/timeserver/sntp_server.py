#!/usr/bin/env python3
"""Stand-in for the time server named in TimeServer.txt (default tick.usno.navy.mil), which cannot
be reached from here.

A plain SNTP server (RFC 4330) on 127.0.0.1: it answers each client request (mode 3) with a
48-byte server reply (mode 4, stratum 1, reference "LOCL") holding this machine's clock as its
receive and transmit time. The program's NTPClient asks UDP port 123 of the host in TimeServer.txt,
so with "True|127.0.0.1" there it asks this server. It prints one line when it is ready ("ready
...") and one per query and answer.
Usage: sntp_server.py [--port 123]   (a port below 1024 needs root)
"""
import argparse
import socket
import struct
import sys
import time

NTP_EPOCH = 2208988800  # seconds from 1900-01-01 to 1970-01-01


def ntp_time(t):
    seconds = int(t) + NTP_EPOCH
    fraction = int((t - int(t)) * 2 ** 32)
    return struct.pack("!II", seconds & 0xFFFFFFFF, fraction & 0xFFFFFFFF)


def main():
    ap = argparse.ArgumentParser()
    ap.add_argument("--port", type=int, default=123)
    args = ap.parse_args()

    sock = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
    sock.bind(("127.0.0.1", args.port))
    print("ready on 127.0.0.1:%d" % args.port, flush=True)
    while True:
        data, peer = sock.recvfrom(1024)
        received = time.time()
        if len(data) < 48 or data[0] & 7 != 3:
            print("query from %s:%d ignored (%d bytes)" % (peer[0], peer[1], len(data)), flush=True)
            continue
        version = (data[0] >> 3) & 7
        print("query from %s:%d, version %d, mode 3" % (peer[0], peer[1], version), flush=True)
        sent = time.time()
        reply = (bytes([(version << 3) | 4, 1, data[2], 0xEC])   # LI 0, mode 4, stratum 1, poll, precision
                 + struct.pack("!II", 0, 0)                       # root delay, root dispersion
                 + b"LOCL"                                        # reference identifier
                 + ntp_time(received)                             # reference time
                 + data[40:48]                                    # originate time: the client's transmit time
                 + ntp_time(received) + ntp_time(sent))           # receive and transmit time
        sock.sendto(reply, peer)
        print("answer to %s:%d: %s UTC" % (peer[0], peer[1], time.strftime("%Y-%m-%d %H:%M:%S", time.gmtime(sent))),
              flush=True)


if __name__ == "__main__":
    try:
        sys.exit(main())
    except KeyboardInterrupt:
        pass
