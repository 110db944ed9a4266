#!/usr/bin/env python3
"""Stand-in for the HD52.3D-S instrument (a device that cannot be had here).

A plain simulator written from what the program sends and parses: it makes a pseudo-terminal,
links its slave end at a serial port name that the program lists (default /dev/ttyUSB7), and
answers each CR-terminated command with one line ending in "|" and CR:
  @            -> &|                       (every time; the handshake sends it twice)
  G0           -> identity: model code, serial number, firmware, calibration date, user code, flag
  RAT          -> analog-output sub-model
  RU0I         -> connection type (0 RS232, 1 RS485, 2 RS422)
  RCU          -> compass present (Y/N)
  GP           -> the setup record it holds (27 fields plain HD52, 29 rain models, 33 HD51)
  SM           -> a measurement record whose values change from one reply to the next: 12 fields,
                  14 with the rain total and rain rate for an HD51 and for the rain models
  CGI<user>, CU0I<n>, CCY/CCN and every setup command (CGH.., CWC.., ..., CAH..) change the
  held record, so a later GP gives back what was sent; they are answered with "&|".
Usage: hd52_instrument.py [--port /dev/ttyUSB7] [--model N | --hd51 N] [--compass] [--log FILE]
"""
import argparse
import math
import os
import select
import sys
import time
import tty

# Setup commands in the order of the GP fields f0..f26 (common to every model).
COMMON = ["CGH", "CWC", "CWaL", "CWaM", "CGUV", "CGUT", "CGUP", "CAF10", "CAF20", "CUM", "CU1A",
          "CU1B", "CU1D", "CU2R", "CU4B", "CU4I", "CU4M", "CU4R", "CU5A", "CU5B", "CU5I", "CU5M",
          "CU5W", "CU3A", "CU2B", "CAM", "CAH"]
COMMON_VALUES = ["0", "50", "1", "0", "1", "1", "1", "0", "0", "2", "1", "5", "E", "10", "4",
                 "0", "0", "1", "8", "4", "0", "0", "0", "1", "5", "0", "3"]
RAIN = ["CGUR", "CRT"]                       # f27, f28 of the rain ("T") models
RAIN_VALUES = ["1", "200"]
HD51 = ["CC", "CWgM", "CWgL", "CWgO", "CU2I", "CU2M"]   # f27..f32 of the HD51
HD51_VALUES = ["N", "0", "10", "60", "0", "0"]
# HD52 model numbers (1-based, as G0 sends them) whose instruments have a rain gauge.
RAIN_MODELS = {17, 18, 19, 20, 21, 22, 23, 24, 27, 28}


class Instrument:
    def __init__(self, model, hd51, compass):
        self.model, self.hd51 = model, hd51
        self.compass = "Y" if compass else "N"
        self.user = "USER01"
        self.conn = "0"
        self.rain = (not hd51) and model in RAIN_MODELS
        names, values = list(COMMON), list(COMMON_VALUES)
        if not hd51 and model >= 25:
            values[12] = "12"   # the data order offers no "E" to the models without wind
        if hd51:
            names += HD51
            values += [self.compass] + HD51_VALUES[1:]   # CC as RCU answers it
        elif self.rain:
            names += RAIN
            values += RAIN_VALUES
        self.names, self.values = names, values
        self.count = 0
        self.rain_total = 0.0

    def identity(self):
        if self.hd51:
            return "&HD51%02d;51012345;VP01.20;2019/05/10;%s;0" % (self.model, self.user)
        return "&HD52 %d;19012345;V01.20;2019/05/10;%s;0" % (self.model, self.user)

    def measure(self):
        self.count += 1
        t = self.count
        ws = 4.0 + 2.5 * math.sin(t / 7.0)
        wd = (180.0 + 90.0 * math.sin(t / 11.0)) % 360.0
        temp = 20.0 + 3.0 * math.sin(t / 13.0)
        rh = 50.0 + 10.0 * math.sin(t / 17.0)
        p = 1013.0 + 2.0 * math.sin(t / 19.0)
        rad = 400.0 + 50.0 * math.sin(t / 5.0)
        roll = 5.0 * math.sin(t / 3.0)
        pitch = 4.0 * math.cos(t / 4.0)
        # Magnus formula for the dew point.
        g = math.log(rh / 100.0) + 17.62 * temp / (243.12 + temp)
        dp = 243.12 * g / (17.62 - g)
        heading = (t * 7.0) % 360.0
        fields = ["%.2f" % ws, "%.1f" % wd, "%.1f" % temp, "%.1f" % rh, "%.1f" % p, "%.0f" % rad,
                  "%.1f" % roll, "%.1f" % pitch, "%.2f" % ws, "%.1f" % dp, "%.1f" % heading, "0"]
        # An HD51 and the rain models (whose names have a "T" in the program) add the rain total
        # (mm, summed from the rate) and the rain rate (mm/h) as fields 12 and 13.
        if self.hd51 or self.rain:
            rate = 2.0 + 2.0 * math.sin(t / 9.0)
            self.rain_total += rate / 3600.0
            fields += ["%.3f" % self.rain_total, "%.1f" % rate]
        return ";".join(fields)

    def answer(self, cmd):
        if cmd == "@":
            return "&"
        if cmd == "G0":
            return self.identity()
        if cmd == "RAT":
            return "&0"
        if cmd == "RU0I":
            return "&" + self.conn
        if cmd == "RCU":
            return "&" + self.compass
        if cmd == "GP":
            return ";".join(self.values)
        if cmd == "SM":
            return self.measure()
        if cmd in ("CCY", "CCN"):
            self.compass = cmd[2]
            if "CC" in self.names:
                self.values[self.names.index("CC")] = self.compass
            return "&"
        if cmd.startswith("CGI"):
            self.user = cmd[3:]
            return "&"
        if cmd.startswith("CU0I"):
            self.conn = cmd[4:]
            return "&"
        # Longest prefix first, so CAF10 is not taken for CAF1 and CU2R not for CU2.
        for name in sorted(self.names, key=len, reverse=True):
            if cmd.startswith(name):
                value = cmd[len(name):]
                self.values[self.names.index(name)] = value
                return "&"
        return "&ERR"


def main():
    ap = argparse.ArgumentParser(description="HD52.3D-S instrument stand-in")
    ap.add_argument("--port", default="/dev/ttyUSB7")
    ap.add_argument("--model", type=int, default=1, help="HD52 model number sent by G0 (1-30)")
    ap.add_argument("--hd51", type=int, default=0, help="act as an HD51 of this number (1-16)")
    ap.add_argument("--compass", action="store_true", help="answer RCU with a compass")
    ap.add_argument("--log", default="")
    a = ap.parse_args()
    inst = Instrument(a.hd51 or a.model, a.hd51 > 0, a.compass)
    log = open(a.log, "a", buffering=1) if a.log else None

    master, slave = os.openpty()
    tty.setraw(slave)
    tty.setraw(master)
    if os.path.lexists(a.port):
        os.remove(a.port)
    os.symlink(os.ttyname(slave), a.port)
    print("instrument stand-in on %s (%s)" % (a.port, os.ttyname(slave)), flush=True)
    buf = b""
    try:
        while True:
            r, _, _ = select.select([master], [], [], 1.0)
            if not r:
                continue
            try:
                data = os.read(master, 1024)
            except OSError:
                time.sleep(0.1)
                continue
            buf += data
            while b"\r" in buf:
                line, buf = buf.split(b"\r", 1)
                cmd = line.decode("ascii", "replace").strip()
                if not cmd:
                    continue
                reply = inst.answer(cmd)
                if log:
                    log.write("%s -> %s\n" % (cmd, reply))
                os.write(master, (reply + "|\r").encode("ascii"))
    except KeyboardInterrupt:
        pass
    finally:
        if os.path.islink(a.port):
            os.remove(a.port)


if __name__ == "__main__":
    main()
