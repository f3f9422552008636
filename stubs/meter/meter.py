#!/usr/bin/env python3
"""Meter stand-in: the flowmeter's DSP board at the far end of the programs' serial port.

Stands in for the meter that 006_PortablePCApp (clsSYMEDORBusComm_Portable) and 004_Flashinator
(clsCommunications' ReprogrammingStateMachine) talk to. It opens a pseudo-terminal, links its slave
under a serial device name (/dev/ttyACM0 by default) and answers there:
  - the SYMEDORBus frames (STX, command, 4-digit parameter, type, data, CR): V its version; L writes
    echoed and kept (E for a parameter it rejects); R reads from its table of settings; M the full
    snapshot (1552), the battery snapshot (1554), waveforms (1502-1508), live-log lines (1802), the
    thickness readings (1122-1131) and single monitors, all computed from its settings as time goes;
  - the modem lines: DTR high holds the DSP in reset; DTR falling with RTS high starts the ROM boot
    loader (autobaud 'A', loader echo), whose loader prints "Send Command String:" and takes the
    erase, program and verify commands ("!(" frames), keeping what is programmed so that a verify
    compares against it. A pty does not carry DTR/RTS, so the Windows-host preload library reports
    the levels the program sets in datagrams on ${METER_TIOCM_DIR:-/tmp}/tiocm-pts-N.sock.
Python 3 standard library only. Start: python3 stubs/meter/meter.py [--port /dev/ttyACM0] (see --help).
"""
import argparse
import fcntl
import math
import os
import random
import select
import signal
import socket
import struct
import sys
import termios
import time
import tty
from datetime import datetime, timezone

STX, CR = 0x02, 0x0D
TIOCM_DTR, TIOCM_RTS = 0x002, 0x004
PROMPT = b"Send Command String:"
OA_EPOCH = datetime(1899, 12, 30, tzinfo=timezone.utc)

# Settings the meter holds from the start: parameter -> (value as sent on the bus, lowest, highest).
# Units are the bus's: milli-inches, ft/s, x1000 factors, user flow units x100, 1/1000 in spacing.
DEFAULTS = {
    2000: ("Default", None, None), 2001: ("0", 0, 1), 2002: ("1", 0, 14), 2003: ("2", 0, 4),
    2004: ("0", 0, 9), 2005: ("1", 0, 14), 2006: ("1", 0, 7), 2007: ("1", 0, 8), 2008: ("1", 0, 8),
    2010: ("-200000", -1e9, 1e9), 2013: ("200000", -1e9, 1e9), 2016: ("100", -1e9, 1e9),
    2018: ("0", -1e9, 1e9), 2019: ("0", 0, 2), 2024: ("0", 0, 23), 2031: ("0", 0, 9),
    2033: ("0", 0, 1), 2034: ("0", 0, 1), 2038: ("0", 0, 20), 2039: ("2", 0, 9),
    2040: ("400", 0, 1000), 2041: ("5", 0, 25), 2044: ("3", 0, 10), 2054: ("0", 0, 1),
    2062: ("0", 0, 2), 2063: ("3", 0, 5), 2064: ("0", 0, 1), 2065: ("0", 0, 9),
    2321: ("5", 0, 28), 2323: ("2375", 250, 200000), 2324: ("154", 0, 20000), 2325: ("150", 0, 100000),
    2342: ("1", 0, 14), 2344: ("0", 0, 20000), 2345: ("0", 0, 100000),
    2361: ("1", 0, 20), 2363: ("4911", 1000, 10000), 2364: ("8", -10000, 10000),
    2365: ("1000", 100, 15000), 2367: ("1002", 1, 1e9), 2369: ("1000", 10, 10000),
    2366: ("0", -10000, 10000), 2368: ("0", -10000, 10000), 2370: ("0", -10000, 10000),
    2371: ("68", -200, 10000),
    2402: ("100", 10, 1000), 2403: ("1", 0, 1), 2405: ("5", 1, 100), 2406: ("1", 0, 15),
    2407: ("100", 50, 200), 2408: ("100", 50, 200), 2409: ("100", 1, 100), 2410: ("1", 0, 1),
    2411: ("1", 1, 16), 2413: ("1", 0, 1), 2414: ("1", 1, 100), 2415: ("0", 0, 9),
    2419: ("0", -500000, 500000), 2420: ("0", 0, 1), 2421: ("0", 0, 1), 2422: ("1", 0, 1),
    2423: ("1000", 200, 5000), 2424: ("1", 0, 4), 2425: ("2", 0, 3), 2431: ("0", -500000, 500000),
    2502: ("1", 0, 1), 2503: ("1", 1, 100), 2504: ("1", 0, 5), 2505: ("3000", 500, 8500),
    2507: ("0", 0, 1), 2508: ("1", 0, 1), 2509: ("1000", 200, 5000), 2510: ("625", 100, 5000),
    2513: ("0", 0, 4),
    2604: ("-200000", -1e9, 1e9), 2605: ("200000", -1e9, 1e9), 2623: ("0", 0, 1),
    2669: ("1", 1, 10000),
    2807: ("1102", None, None), 2808: ("1104", None, None), 2809: ("1225", None, None),
    2810: ("1313", None, None), 2812: ("3", 0, 9), 2813: ("1102", None, None), 2814: ("1104", None, None),
    2903: ("10000", 100, 86400000), 2909: ("0", 0, 2), 2952: ("1", 0, 3), 2955: ("1102", None, None),
    2957: ("32766", None, None), 2959: ("32766", None, None), 2961: ("32766", None, None),
    3001: ("25", 0, 100), 4000: ("0", 0, 1),
}
# Parameter classes the meter knows (first, last): a parameter outside them is answered with E.
CLASSES = [(1, 99), (2000, 2099), (2300, 2399), (2400, 2499), (2500, 2599), (2600, 2799),
           (2800, 2899), (2900, 2999), (3000, 3099), (4000, 4000), (4100, 4199), (9000, 9199)]
READONLY = {2426, 2045, 2046, 2047, 2048, 2049, 2050, 2051, 2052, 2053}
ACTIONS = {2021, 2429, 2515}            # totalizer resets: an L without a value is enough

# Fluids (2361 list value, the app's fluid codes): sound speed ft/s, its tempco ft/s/F, SG x1000, viscosity milli-cP,
# specific heat milli-BTU/lb F. 0 is the custom fluid, whose values are the ones written.
FLUIDS = {1: (4911, 8, 1000, 1002, 1000), 2: (4921, 8, 1010, 1100, 1000), 3: (3852, -15, 791, 316, 514),
          4: (5672, -20, 682, 266, 1120), 5: (4285, -15, 879, 604, 410), 6: (5249, 6, 1070, 1200, 900),
          7: (3960, -12, 789, 1200, 580), 8: (5439, -7, 1113, 16100, 580), 9: (5180, -4, 1070, 3800, 800),
          10: (5052, 2, 1035, 1800, 920), 11: (4101, -12, 720, 550, 500), 12: (6247, -7, 1260, 1410000, 570),
          13: (3838, -12, 786, 2400, 600), 14: (4331, -12, 804, 1500, 480), 15: (4344, -12, 810, 2000, 480),
          16: (3530, -11, 791, 590, 600), 17: (4987, 6, 1030, 2000, 930), 18: (4166, -12, 850, 3000, 450),
          19: (4875, -12, 870, 50000, 450), 20: (4738, -12, 880, 100000, 450), 21: (4557, -12, 880, 200000, 450),
          22: (5020, -8, 1036, 48600, 600), 23: (5150, -3, 1040, 6000, 850), 24: (5020, 3, 1020, 2200, 950),
          25: (4150, -12, 780, 900, 480), 26: (4908, 8, 998, 1002, 1000), 27: (5023, 7, 1025, 1080, 940),
          29: (4150, -12, 830, 2500, 450), 30: (4200, -12, 850, 3500, 450), 31: (4400, -12, 940, 2900, 460),
          32: (4200, -12, 760, 800, 480)}
FLUID_PARAMS = (2363, 2364, 2365, 2367, 2369)
# Pipe materials (2321 list value): roughness micro-ft, longitudinal sound speed m/s, kind.
PIPES = {1: (5, 2730, "plastic"), 2: (5, 6320, "metal"), 3: (1000, 2200, "mineral"), 4: (5, 4430, "metal"),
         5: (150, 5920, "metal"), 6: (3000, 3700, "mineral"), 7: (5, 4660, "metal"), 8: (5, 5000, "metal"),
         9: (5, 4900, "metal"), 10: (850, 4600, "iron"), 11: (800, 5600, "iron"), 12: (17, 2600, "plastic"),
         13: (1, 5640, "mineral"), 14: (5, 2600, "plastic"), 15: (5, 2460, "plastic"), 16: (5, 1950, "plastic"),
         17: (5, 2740, "plastic"), 18: (5, 1390, "plastic"), 19: (5, 2400, "plastic"), 20: (5, 2300, "plastic"),
         21: (50, 5790, "metal"), 22: (50, 5790, "metal"), 23: (50, 5790, "metal"), 24: (50, 5740, "metal"),
         25: (50, 5740, "metal"), 26: (50, 5850, "metal"), 27: (50, 5850, "metal"), 28: (5, 6070, "metal")}
LINERS = {1: 0, 2: 5, 3: 1000, 4: 5, 5: 3000, 6: 5, 7: 5, 8: 5, 9: 5, 10: 30, 11: 20, 12: 5, 13: 1, 14: 17}
# Thickness regimes (2063): samples in the waveform window and sample period in ns.
REGIMES = {0: (100, 10), 1: (150, 4), 2: (150, 12), 3: (350, 25), 4: (700, 40), 5: (1000, 100)}

# Flow volume units (2002/2005 list values) per cubic foot; 9/10 are pipe length, 11/12 mass.
VOLUME_PER_FT3 = {0: 7.48052, 1: 7.48052, 2: 28.3168, 3: 7.48052e-6, 4: 1.0, 5: 0.0283168,
                  6: 2.29568e-5, 7: 0.178108, 8: 0.237469, 13: 6.22884, 14: 6.22884e-6}
SECONDS = {0: 60, 1: 1, 2: 60, 3: 3600, 4: 86400}
POWER_PER_W = {0: 1, 1: 1, 2: 1e-3, 3: 1e-6, 4: 3.412142, 5: 3.412142e-3, 6: 3.412142e-6, 7: 3.6, 8: 3.6e-3}
ENERGY_PER_J = {0: 1 / 1055.06, 1: 1 / 1055.06, 2: 1 / 1055.06e3, 3: 1 / 1055.06e6, 4: 1 / 12.66072e6,
                5: 1e-3, 6: 1e-6, 7: 1 / 3.6e6, 8: 1 / 3.6e9}

# The full snapshot (M1552): field 1 on, in the order PortableFullSnapshotV1.New adds them, with
# the decimals sent. Temperatures go as C x 100, apertures in ns, voltages mV, current uA.
SNAPSHOT = [(1102, 3), (1104, 1), (1105, 1), (1106, 1), (1107, 1), (1101, 3), (1103, 0), (1109, 0),
            (1111, 2), (1113, 1), (1114, 1), (1115, 1), (1116, 1), (1204, 3), (1222, 0), (1225, 0),
            (1302, 3), (1308, 0), (1313, 0), (1201, 3), (1206, 3), (1231, 3), (1232, 3), (1215, 2),
            (1216, 2), (1219, 3), (1220, 3), (1221, 1), (1223, 0), (1224, 0), (1226, 0), (1301, 3),
            (1304, 2), (1311, 3), (1312, 3), (1306, 0), (1307, 0), (1207, 3), (1208, 3), (1209, 3),
            (1210, 3), (1211, 0), (1212, 0), (1213, 2), (1214, 2), (1217, 3), (1228, 0), (1229, 0),
            (1305, 0), (1309, 0), (1417, 0), (1418, 0), (1419, 0), (1401, 0), (1409, 0), (1405, 0),
            (1407, 0), (1411, 0)]
ENCODE = {1417: 100, 1418: 100, 1419: 100, 1228: 1000, 1229: 1000, 1401: 1000, 1405: 1000, 1407: 1000}


def oadate(dt):
    return (dt - OA_EPOCH).total_seconds() / 86400.0


def number(text, default=0.0):
    try:
        return float(text)
    except (TypeError, ValueError):
        return default


class Meter:
    """The DSP: its settings, what it measures as time passes, and its reset/boot states."""

    def __init__(self, args, write, slave_fd):
        self.args, self.write, self.slave_fd = args, write, slave_fd
        self.rng = random.Random(args.seed)
        self.settings = {p: v for p, (v, lo, hi) in DEFAULTS.items()}
        self.start = self.last = time.monotonic()
        self.clock = (oadate(datetime.now(timezone.utc)), self.start)   # (OADate, monotonic) at set
        self.totals = [0.0, 0.0, 0.0, 0.0]     # net, pos, neg, Doppler: cubic feet
        self.energies = [0.0, 0.0, 0.0, 0.0]   # joules
        self.soc, self.capacity = float(args.soc), 6480.0
        self.current = 0.0
        self.dt_longave = None
        self.m = {}
        self.log = []
        self.log_next = self.log_start = None
        self.log_count = 0
        self.state = "run"
        self.dtr = self.rts = False
        self.lines_seen = False                # a modem-line report has come from the preload
        self.muted = False
        self.frame = None                      # SYMEDORBus frame being received
        self.ready_at = self.banner_at = None
        self.rom = bytearray()
        self.cmd = bytearray()
        self.flash = {}                        # byte offset (word address * 2) -> programmed byte
        self.bad_flash = args.bad_flash
        self.update()

    # ---- settings ----------------------------------------------------------------------------
    def num(self, p):
        return number(self.settings.get(p))

    def eff(self, p):
        """A setting's value in effect: the material tables override the written fluid/roughness."""
        fluid, pipe, liner = int(self.num(2361)), int(self.num(2321)), int(self.num(2342))
        if p in FLUID_PARAMS and fluid in FLUIDS:
            return FLUIDS[fluid][FLUID_PARAMS.index(p)]
        if p == 2325 and pipe in PIPES:
            return PIPES[pipe][0]
        if p == 2345 and liner in LINERS:
            return LINERS[liner]
        return self.num(p)

    def clock_now(self):
        base, at = self.clock
        return base + (time.monotonic() - at) / 86400.0

    # ---- what the meter measures -------------------------------------------------------------
    def geometry(self):
        od, wall, liner = self.num(2323), self.num(2324), self.num(2344)
        id_mils = max(od - 2 * wall - 2 * liner, 50.0)
        return id_mils, math.pi / 4 * (id_mils / 12000.0) ** 2      # ID in mils, area in ft2

    def traverses(self):
        return {1: 1, 2: 2, 3: 4}.get(int(self.num(2425)), 2)

    def fluid_angle(self):
        return math.asin(min(0.9, self.eff(2363) / 8500.0))

    def spacing(self):
        """Transducer spacing in 1/1000 in for the mount, the pipe and the fluid's sound speed."""
        id_mils, _ = self.geometry()
        return int(round(self.traverses() * id_mils * math.tan(self.fluid_angle()) + self.num(2324)))

    def flow_user(self, ft3s, velocity):
        """Cubic feet per second (and the velocity behind it) in the user's flow units."""
        vol, per = int(self.num(2002)), SECONDS.get(int(self.num(2003)), 60)
        if vol == 9:
            return velocity * per
        if vol == 10:
            return velocity * 0.3048 * per
        if vol in (11, 12):
            return ft3s * (62.428 if vol == 11 else 28.3168) * self.eff(2365) / 1000.0 * per
        return ft3s * VOLUME_PER_FT3.get(vol, 7.48052) * per

    def total_user(self, ft3):
        unit, area = int(self.num(2005)), self.geometry()[1]
        if unit == 9:
            value = ft3 / area
        elif unit == 10:
            value = ft3 / area * 0.3048
        elif unit in (11, 12):
            value = ft3 * (62.428 if unit == 11 else 28.3168) * self.eff(2365) / 1000.0
        else:
            value = ft3 * VOLUME_PER_FT3.get(unit, 7.48052)
        return value / 10 ** (int(self.num(2006)) - 1)

    def update(self):
        """Advances time: integrates totals, energy and the battery, and computes every monitor."""
        now = time.monotonic()
        dt, self.last = now - self.last, now
        t = now - self.start
        rng, m = self.rng, {}
        id_mils, area = self.geometry()
        sos = self.eff(2363)
        sg, visc, heat = self.eff(2365) / 1000.0, self.eff(2367) / 1000.0, self.eff(2369) / 1000.0
        simulate = int(self.num(2031))
        v0 = self.args.velocity
        if simulate > 0:
            v = float(simulate)
            noise = 0.0
        else:
            v = v0 * (1 + 0.15 * math.sin(2 * math.pi * t / 240.0)) + rng.gauss(0, 0.01 * abs(v0) + 0.001)
            noise = 1.0
        if int(self.num(2422)) == 0:
            v = -v
        v_dop = v * 1.02 + noise * rng.gauss(0, 0.03 * abs(v0) + 0.001)
        if int(self.num(2508)) == 0:
            v_dop = -v_dop
        # transit time: path, times of flight, delta-T
        n, theta = self.traverses(), self.fluid_angle()
        c_m, id_m, v_m = sos * 0.3048, id_mils * 2.54e-5, v * 0.3048
        path = n * id_m / math.cos(theta)
        tof_fluid = path / c_m * 1e6
        tof_pipe = 2 * (self.num(2324) * 2.54e-5) / 3230.0 * 1e6 + 24.0
        dt_ns = 2 * n * id_m * math.tan(theta) * v_m / c_m ** 2 * 1e9 + self.num(2419) / 1000.0
        self.dt_longave = dt_ns if self.dt_longave is None else self.dt_longave + 0.05 * (dt_ns - self.dt_longave)
        reynolds = abs(v_m) * id_m * sg * 1000.0 / max(visc / 1000.0, 1e-6)
        tt_q = 99.0 if simulate else 91 + 3 * math.sin(2 * math.pi * t / 97.0) + rng.gauss(0, 1)
        mode = int(self.num(2019))
        if mode not in (1, 2):
            mode = 1 if tt_q >= self.num(3001) else 2
        cut_lo = abs(self.num(2016)) / 100.0
        lim = sorted((self.num(2010) / 100.0, self.num(2013) / 100.0))

        def cut(q):
            q = self.num(2018) / 100.0 if abs(q) < cut_lo else q
            return min(max(q, lim[0]), lim[1])

        q_tt, q_dop = v * area, v_dop * area
        flow_tt, flow_dop = cut(self.flow_user(q_tt, v)), cut(self.flow_user(q_dop, v_dop))
        q_meter = q_tt if mode == 1 else q_dop
        flow = flow_tt if mode == 1 else flow_dop
        if flow == 0.0:
            q_meter = 0.0
        # temperatures, power and energy
        t1 = 21.5 + 1.5 * math.sin(2 * math.pi * t / 900.0) + noise * rng.gauss(0, 0.02)
        t2 = 15.0 + 1.0 * math.sin(2 * math.pi * t / 1100.0 + 1) + noise * rng.gauss(0, 0.02)
        if int(self.num(2034)):
            t1, t2 = t2, t1
        watts = q_meter * 28.3168 * sg * heat * 4186.8 * (t1 - t2) if int(self.num(2033)) else 0.0
        for i, q in enumerate((q_meter, max(q_meter, 0), min(q_meter, 0), q_dop)):
            self.totals[i] += q * dt
        for i, w in enumerate((watts, max(watts, 0), min(watts, 0), watts if mode == 2 else 0.0)):
            self.energies[i] += w * dt
        # Doppler
        f0, angle = self.num(2510) * 1000.0, math.radians(self.num(2505) / 100.0)
        df = 2 * f0 * v_dop * 0.3048 * math.cos(angle) / c_m
        # outputs scaled between the flow at min and max out
        fmin, fmax = self.num(2604) / 100.0, self.num(2605) / 100.0
        frac = min(max((flow - fmin) / (fmax - fmin), 0.0), 1.0) if fmax != fmin else 0.0
        m.update({
            1101: v, 1102: flow, 1103: mode, 1104: self.total_user(self.totals[0]),
            1105: self.total_user(self.totals[1]), 1106: self.total_user(self.totals[2]),
            1107: self.total_user(self.totals[3]), 1109: reynolds,
            1111: watts * POWER_PER_W.get(int(self.num(2007)), 1),
            1201: v, 1204: flow_tt, 1206: dt_ns, 1207: dt_ns * 1.002, 1208: dt_ns * 0.998,
            1209: dt_ns * 1.004, 1210: dt_ns * 0.996, 1211: 86 + noise * rng.gauss(0, 1),
            1212: 81 + noise * rng.gauss(0, 1), 1213: tof_fluid + tof_pipe, 1214: tof_fluid + tof_pipe - 2.5,
            1215: tof_pipe, 1216: tof_fluid, 1217: dt_ns, 1219: 1.119 - 0.011 * math.log10(max(reynolds, 4000)),
            1220: self.num(2423) / 1000.0, 1221: sos + noise * rng.gauss(0, 0.5), 1222: 45 + 5 * math.sin(t / 60.0),
            1223: 350 + noise * rng.gauss(0, 5), 1224: 32 + noise * rng.gauss(0, 0.5), 1225: tt_q,
            1226: 98 + noise * rng.gauss(0, 0.5), 1228: (tof_fluid + tof_pipe - 20.0), 1229: self.num(2402),
            1231: self.dt_longave, 1232: 0.05 + noise * rng.gauss(0, 0.002),
            1301: v_dop, 1302: flow_dop, 1304: df, 1305: round(df / 10.0) * 10, 1306: 1200 + noise * rng.gauss(0, 30),
            1307: 22 + noise * rng.gauss(0, 0.5), 1308: 60 + noise * rng.gauss(0, 1),
            1309: 1 + min(3, int(abs(df) / 1000)), 1311: 1.0, 1312: self.num(2509) / 1000.0,
            1313: 72 + noise * rng.gauss(0, 1.5), 1314: sos,
            1401: 0.0, 1405: frac * 10.0, 1407: 4.0 + frac * 16.0, 1409: 0, 1411: frac * 1000.0,
            1417: t1, 1418: t2, 1419: t1 - t2,
        })
        unit = ENERGY_PER_J.get(int(self.num(2008)), 1 / 1055.06)
        m.update({1113: self.energies[0] * unit, 1114: self.energies[1] * unit,
                  1115: self.energies[2] * unit, 1116: self.energies[3] * unit})
        m.update(self.thickness())
        self.m = m
        self.battery(dt)
        if self.log_next is not None:
            rate = max(self.num(2903), 100.0) / 1000.0
            while now >= self.log_next:
                self.log_count += 1
                self.log.append(self.log_line(self.log_next))
                self.log_next += rate
            del self.log[:-500]

    def battery(self, dt):
        inhibit = int(self.num(4000)) == 1
        if not self.args.no_ac:
            self.current = 0.0 if inhibit or self.soc >= 100 else 1500.0 * min(1.0, (100 - self.soc) / 8 + 0.2)
        else:
            self.current = -900.0
        self.soc = min(100.0, max(0.0, self.soc + self.current * dt / 3600.0 / self.capacity * 100))

    def power_fields(self):
        ac, inhibit = not self.args.no_ac, int(self.num(4000)) == 1
        remaining = self.capacity * self.soc / 100.0
        status = 0x0080 | (0x0040 if self.current < 0 else 0) | (0x0020 if self.soc >= 99.5 else 0)
        to_full = int(round((self.capacity - remaining) / self.current * 60)) if self.current > 0 else 65535
        to_empty = int(round(remaining / -self.current * 60)) if self.current < 0 else 65535
        return ["1", "1", "1", str(1 if inhibit else 0),
                str((0x8000 if ac else 0) | 0x4000 | (0x0001 if inhibit else 0)), "0", "1", "24577",
                str(int(2982 + (30 if self.current > 0 else 0))),
                str(int(10800 + 1800 * self.soc / 100.0 + self.current * 0.2)), str(int(round(self.current))),
                str(int(round(self.soc))), str(int(round(remaining))), str(int(self.capacity)),
                str(min(to_empty, 65535)), str(min(to_full, 65535)), str(status), "112", "49",
                str((2019 - 1980) * 512 + 5 * 32 + 14), "4711", "SimCell", "PackLi3S", "LION"]

    def regime(self):
        """Thickness Tx/Rx regime: picked by the meter in automatic mode, else the one written."""
        if int(self.num(2062)) != 1:
            return int(self.num(2063))
        kind = PIPES.get(int(self.num(2321)), (0, 5920, "metal"))[2]
        if kind == "metal":
            wall = self.args.wall
            return 1 if wall < 60 else (2 if wall < 150 else 3)
        return 4 if kind in ("plastic", "iron") else 5

    def echoes(self):
        """Echo positions (samples) of the pipe wall in the thickness window."""
        nsamp, ts = REGIMES.get(self.regime(), REGIMES[3])
        c = PIPES.get(int(self.num(2321)), (0, 5920, "metal"))[1]
        d = 2 * self.args.wall * 2.54e-5 / c * 1e9 / ts        # round trip in samples
        ref = 0.1 * nsamp
        return nsamp, ref, d, [ref + k * d for k in (1, 2, 3) if ref + k * d < nsamp - 3]

    def thickness(self):
        nsamp, ref, d, peaks = self.echoes()
        rng = self.rng
        pk = [self.args.wall + rng.gauss(0, 0.4) if i < len(peaks) else 0.0 for i in range(2)]
        pkm = sum(pk[:len(peaks)]) / len(peaks[:2]) if peaks else 0.0
        if int(self.num(2062)) == 2 or not peaks:
            best, best_i = 0, 0.0
        elif len(peaks) >= 2:
            best, best_i = 1, peaks[0]
        else:
            best, best_i = 2, peaks[0]
        at = [round(p * 1000) for p in peaks] + [0, 0]
        return {1122: best, 1123: pk[0], 1124: pk[1], 1125: pkm, 1126: round(best_i * 1000),
                1127: at[0], 1128: at[1], 1129: at[0] if peaks else 0, 1130: round((ref - 5) * 1000),
                1131: round(ref * 1000)}

    # ---- waveforms ---------------------------------------------------------------------------
    def wave(self, kind):
        """(up, down) samples in -1..1 for a waveform type of 2024's list."""
        rng, m = self.rng, self.m
        gauss = lambda x, w: math.exp(-(x / w) ** 2)
        period = 8.0 * 100.0 / max(self.num(2407), 1.0)
        if kind in (12, 13):
            nsamp, ref, d, peaks = self.echoes()
            up, down = [], []
            for k in range(nsamp):
                env = sum(a * gauss(k - p, 4.0) for a, p in zip((1.0, 0.7, 0.45, 0.3), [ref] + peaks))
                raw = sum(a * gauss(k - p, 4.0) * math.cos(2 * math.pi * (k - p) / 4.0)
                          for a, p in zip((1.0, 0.7, 0.45, 0.3), [ref] + peaks))
                up.append((env if kind == 13 else raw) * 0.9 + rng.gauss(0, 0.01))
                down.append(env * 0.9 + rng.gauss(0, 0.01))
            return up, down
        if kind in (3, 4):
            shift = m[1206] / 200.0
            p = period if kind == 3 else period * 1.1
            up = [math.cos(2 * math.pi * (k - 39 - shift) / p) * gauss(k - 39 - shift, 15) for k in range(80)]
            down = [math.cos(2 * math.pi * (k - 39) / p) * gauss(k - 39, 15) for k in range(80)]
            return up, down
        if kind == 14 or kind >= 20:
            r = [math.cos(2 * math.pi * m[1304] * k / 5000.0) * math.exp(-k / 15.0) for k in range(50)]
            return r, r
        if 15 <= kind <= 19:
            peak = min(190.0, abs(m[1304]) / 25.0)
            spec = [min(1.0, 0.05 + 0.9 * gauss(k - peak, 6) + abs(rng.gauss(0, 0.02))) for k in range(200)]
            return spec, spec
        level = m[1223] / 400.0 * 0.85
        if kind == 2:
            return [rng.gauss(0, 0.03) for _ in range(1000)], [rng.gauss(0, 0.03) for _ in range(1000)]
        if kind == 7:                              # the transmitted burst; a chirp for types 12-15
            length, chirp = max(int(self.num(2409) * 2), 1), self.num(2406) >= 12
            burst = [math.sin(2 * math.pi * k / (period * (1 - 0.5 * k / length if chirp else 1)))
                     if k < length else 0.0 for k in range(1000)]
            return burst, [-x for x in burst]
        shift = m[1206] / 400.0
        phase = math.pi / 2 if kind == 6 else 0.0
        up, down = [], []
        for k in range(1000):
            for out, c, a in ((up, 500 + shift, level), (down, 500 - shift, level * 0.95)):
                env = gauss(k - c, 40.0 * self.num(2409) / 100.0)
                x = a * env if kind in (5, 9, 11) else a * env * math.sin(2 * math.pi * (k - c) / period + phase)
                if kind == 1 and abs(k - 500) > 150:
                    x = 0.0
                out.append(x + rng.gauss(0, 0.01))
        return up, down

    def waveform(self, param):
        """M15xx reply data: "N,T," then the samples in hex, as SYMEDORBus_MonitorSignals_Decoder reads."""
        kind = int(self.num(2024))
        up, down = self.wave(kind)

        def hx(x, bits):
            top = (1 << (bits - 1)) - 1
            return "%0*X" % (bits // 4, int(round(max(-1.0, min(1.0, x)) * top)) & ((1 << bits) - 1))

        if param in (1502, 1503):
            body = "".join(hx(x, 8) for x in (up if param == 1502 else down)) + "00"
        elif param == 1504:
            body = "".join(hx(a, 8) + hx(b, 8) for a, b in zip(up, down))
        elif param in (1505, 1506):
            body = "".join(hx(x, 12) for x in (up if param == 1505 else down))
        elif param == 1507:
            body = "".join(hx(a, 12) + hx(b, 12) for a, b in zip(up, down)) + "000000"
        else:
            body = "".join(hx(abs(x) / 2, 16) for x in up)
        return "%d,%d,%s" % (len(up), kind, body)

    # ---- monitors ----------------------------------------------------------------------------
    def encoded(self, code, decimals):
        value = self.m.get(code, 0.0) * ENCODE.get(code, 1)
        return "%d" % round(value) if decimals == 0 else "%.*f" % (decimals, value)

    def snapshot(self):
        return ",".join(["1"] + [self.encoded(c, d) for c, d in SNAPSHOT])

    def log_line(self, when):
        kind = int(self.num(2952))
        oa = self.clock[0] + (when - self.clock[1]) / 86400.0
        stamp = {1: "%.9f" % oa, 2: "%.9f" % oa, 3: str(self.log_count)}.get(kind, "%.1f" % (when - self.log_start))
        # a column set to 32766 ("Nothing") logs no data, as the app's header leaves it out
        columns = [int(self.num(p)) for p in (2955, 2957, 2959, 2961)]
        return ",".join([stamp] + ["%.3f" % self.m.get(c, 0.0) for c in columns if c != 32766])

    def monitor(self, param):
        """Data of an M reply, or None for a monitor the meter doesn't have."""
        if param == 1552:
            return self.snapshot()
        if param == 1554:
            return ",".join(self.power_fields())
        if 1502 <= param <= 1508:
            return self.waveform(param)
        if param == 1501:
            return self.settings.get(2024, "0")
        if param == 1802:
            lines, self.log = self.log[:50], self.log[50:]
            return ";".join(["%d" % len(lines)] + lines)
        if param == 1801:
            return "%d" % len(self.log)
        if 1701 <= param <= 1723:
            return self.power_fields()[param - 1700]
        if 1122 <= param <= 1131:
            return "%.1f" % self.m[param] if param in (1123, 1124, 1125) else "%d" % self.m[param]
        decimals = dict(SNAPSHOT)
        if param in self.m:
            return self.encoded(param, decimals.get(param, 3))
        return None

    # ---- SYMEDORBus requests -----------------------------------------------------------------
    def request(self, body):
        """One frame's text (without STX/CR) -> the reply frame's text, or None for no reply."""
        cmd, digits = body[:1], body[1:5]
        if len(digits) < 4 or not digits.isdigit():
            return "E0000"
        param, typ, data = int(digits), body[5:6], body[6:]
        reply_typ = typ or "i"
        if cmd == "V":
            return "V%04d%s%s" % (param, typ or "s", self.args.version)
        if cmd == "M":
            self.update()
            value = self.monitor(param)
            return "E%04d" % param if value is None else "M%04d%s%s" % (param, reply_typ, value)
        if cmd == "R":
            value = self.read(param)
            return "E%04d" % param if value is None else "R%04d%s%s" % (param, reply_typ, value)
        if cmd == "L":
            return "L%04d%s%s" % (param, reply_typ, data or "0") if self.load(param, typ, data) else "E%04d" % param
        return "E%04d" % param

    def read(self, param):
        if param in self.args.reject:
            return None
        if param == 2426:
            return str(self.spacing())
        if param == 2063:
            return str(self.regime())
        if param in (2045, 2046, 2053):
            oa = self.clock_now()
            stamp = OA_EPOCH.timestamp() + oa * 86400.0
            return {2053: "%.9f" % oa, 2046: "%d" % (stamp * 1000),
                    2045: datetime.fromtimestamp(stamp, timezone.utc).strftime("%Y-%m-%d %H:%M:%S")}[param]
        if param in FLUID_PARAMS + (2325, 2345):
            return "%g" % self.eff(param)
        return self.settings.get(param)

    def load(self, param, typ, data):
        """Keeps a written setting; False when the meter rejects it."""
        if param in self.args.reject or param in READONLY or not any(a <= param <= b for a, b in CLASSES):
            return False
        if data == "" and param not in ACTIONS:
            return False
        if typ in ("i", "f") and data:
            try:
                value = float(data)
            except ValueError:
                return False
            if not math.isfinite(value):
                return False
            lo, hi = DEFAULTS.get(param, (None, None, None))[1:]
            if lo is not None and not lo <= value <= hi:
                return False
        self.update()
        if param in ACTIONS:
            self.totals = [0.0, 0.0, 0.0, 0.0]
            self.energies = [0.0, 0.0, 0.0, 0.0]
            return True
        self.settings[param] = data
        if param == 2061:
            self.clock = (number(data), time.monotonic())
        elif param == 2406:
            center, adjust = (200, 200) if int(number(data)) == 9 else ((80, 160) if number(data) >= 12 else (100, 100))
            self.settings[2407], self.settings[2408] = str(center), str(adjust)
        elif param == 2909:
            if int(number(data)) == 1 and self.log_next is None:
                self.log_start = self.log_next = time.monotonic()
                self.log_count = 0
                self.log = []
            elif int(number(data)) != 1:
                self.log_next = None
        return True

    # ---- modem lines, reset and the boot loader ----------------------------------------------
    def lines(self, bits):
        self.lines_seen = True
        dtr, rts = bool(bits & TIOCM_DTR), bool(bits & TIOCM_RTS)
        was = self.dtr
        self.dtr, self.rts = dtr, rts
        if dtr and not was:
            self.enter("reset")
        elif was and not dtr:
            self.enter("rom" if rts else "boot")

    def enter(self, state):
        self.say("state %s -> %s (DTR %d RTS %d)" % (self.state, state, self.dtr, self.rts))
        self.state = state
        self.frame = None
        self.cmd = bytearray()
        if state == "boot":
            self.ready_at = time.monotonic() + 0.25
        if state == "romload":
            self.rom = bytearray()

    def feed(self, data):
        i = 0
        while i < len(data):
            state = self.state
            if state in ("reset", "boot", "ldrstart") or (self.muted and state == "run"):
                return
            if state == "romload":
                i = self.rom_load(data, i)
                continue
            b = data[i]
            i += 1
            if state == "run":
                self.run_byte(b)
            elif state == "rom":
                if b == 0x41:                      # autobaud: the ROM answers the 'A'
                    self.write(b"A")
                    self.enter("romload")
            elif state == "loader":
                if b == STX and not self.cmd and not self.lines_seen:
                    self.enter("run")              # no modem lines seen: a bus frame ends the loader
                    self.run_byte(b)
                else:
                    self.loader_byte(b)

    def run_byte(self, b):
        if b == STX:
            self.frame = bytearray([b])
        elif self.frame is not None:
            self.frame.append(b)
            if b == CR:
                body = self.frame[1:-1].decode("latin-1")
                self.frame = None
                try:
                    reply = self.request(body)
                except Exception as exc:           # a request the model can't compute: E, and go on
                    reply = "E" + (body[1:5] if body[1:5].isdigit() else "0000")
                    sys.stderr.write("meter: %s: %r\n" % (body[:40], exc))
                self.say("<- %s\n-> %s" % (body[:100], (reply or "")[:100]))
                if reply is not None:
                    self.write(b"\x02" + reply.encode("latin-1") + b"\r")
            elif len(self.frame) > 16384:
                self.frame = None
        elif b == 0x41 and not self.lines_seen:
            self.enter("rom")                      # no modem lines seen: an 'A' alone is the autobaud
            self.write(b"A")
            self.enter("romload")

    def rom_load(self, data, i):
        """Boot-ROM stage: echoes the loader's boot table (C28x 8-bit SCI boot-ROM layout) and
        starts it once its block list ends. Returns how far data was taken."""
        chunk = data[i:]
        self.rom += chunk
        end = self.rom_end()
        if end is None:
            self.write(bytes(chunk))
            return len(data)
        self.write(bytes(chunk[:len(chunk) - (len(self.rom) - end)]))
        del self.rom[end:]
        words = (len(self.rom) - 22) // 2
        entry = (self.rom[18] | self.rom[19] << 8) << 16 | self.rom[20] | self.rom[21] << 8
        self.banner = ("\r\nLoader started at 0x%06X, %d words\r\n" % (entry, words)).encode() + PROMPT
        self.enter("ldrstart")
        self.banner_at = None
        return len(data)

    def rom_end(self):
        b = self.rom
        if len(b) >= 2 and (b[0] | b[1] << 8) != 0x08AA:
            return None                            # not a boot table: the ROM keeps waiting
        pos = 22                                   # key, 8 reserved words, 32-bit entry point
        while len(b) >= pos + 2:
            size = b[pos] | b[pos + 1] << 8
            if size == 0:
                return pos + 2
            pos += 6 + 2 * size
        return None

    def loader_byte(self, b):
        c = self.cmd
        c.append(b)
        while c and (c[0] != 0x21 or (len(c) > 1 and c[1] != 0x28)):
            del c[0]
        if len(c) < 4:
            return
        op = c[2]
        if op in (0x50, 0x56):                     # program / verify: count, word address, data
            if len(c) < 12:
                return
            count, addr = c[6] << 8 | c[7], int.from_bytes(c[8:12], "big")
            if len(c) < 12 + count:
                return
            data = bytes(c[12:12 + count])
            del c[:12 + count]
            ok = self.program(addr, data) if op == 0x50 else self.verify(addr, data)
            self.say("loader %s %d bytes at 0x%06X: %s" % ("program" if op == 0x50 else "verify", count, addr,
                                                             "ok" if ok else "FAIL"))
            self.answer(op, ok)
        else:
            if len(c) < 8:
                return
            mask = c[4]
            del c[:8]
            if op == 0x45:                         # erase the sectors of the mask
                for k in range(8):
                    if mask >> k & 1:
                        for off in [o for o in self.flash if (o // 2 >> 15) & 7 == k]:
                            del self.flash[off]
                self.say("loader erase %02X" % mask)
                self.answer(op, True)

    def answer(self, op, ok):
        status = b"\x00\x00" if ok else b"\xff\xff"
        self.write(b")?" + bytes([op, op]) + status + b"!(" + b"\r\n" + PROMPT)

    def program(self, addr, data):
        for i, byte in enumerate(data):
            off = addr * 2 + i
            self.flash[off] = self.flash.get(off, 0xFF) & byte
        if self.bad_flash and data:
            self.flash[addr * 2] ^= 0x01           # a flash cell that doesn't take its value
            self.bad_flash = False
        return True

    def verify(self, addr, data):
        return all(self.flash.get(addr * 2 + i, 0xFF) == byte for i, byte in enumerate(data))

    def corrupt(self):
        if self.flash:
            self.flash[min(self.flash)] ^= 0x01
            self.say("flash corrupted at byte offset 0x%X" % min(self.flash))

    def tick(self, out_pending):
        now = time.monotonic()
        if now - self.last >= 0.1:
            self.update()
        if self.state == "boot" and now >= self.ready_at:
            self.enter("run")
        if self.state == "ldrstart":
            if self.banner_at is None and not out_pending and self.unread() == 0:
                self.banner_at = now + 0.3         # the host has read the echo: start the loader
            if self.banner_at is not None and now >= self.banner_at:
                self.write(self.banner)
                self.enter("loader")

    def unread(self):
        buf = fcntl.ioctl(self.slave_fd, termios.FIONREAD, b"\0\0\0\0")
        return struct.unpack("i", buf)[0]

    def say(self, text):
        if self.args.verbose:
            sys.stderr.write(text + "\n")
            sys.stderr.flush()


def write_loader(path):
    """A boot table as the ROM takes it: key 0x08AA, 8 reserved words, entry point, one block."""
    words = [0x08AA] + [0] * 8 + [0x0000, 0x8000, 256, 0x0000, 0x8000]
    words += [(i * 40503 + 7) & 0xFFFF for i in range(256)] + [0]
    with open(path, "wb") as f:
        f.write(b"".join(struct.pack("<H", w) for w in words))


def write_firmware(path, lines):
    """An S-record image: S0, S3 records of 32 bytes at word addresses from 0x8000, S7."""
    def record(kind, payload):
        count = len(payload) + 1
        return "%s%02X%s%02X" % (kind, count, payload.hex().upper(), ~(count + sum(payload)) & 0xFF)

    out = [record("S0", b"\0\0flowdsp")]
    for n in range(lines):
        data = bytes((n * 32 + i) * 131 % 251 for i in range(32))
        out.append(record("S3", struct.pack(">I", 0x8000 + n * 16) + data))
    out.append(record("S7", struct.pack(">I", 0x8000)))
    with open(path, "w", newline="\r\n") as f:
        f.write("\n".join(out) + "\n")


def main():
    ap = argparse.ArgumentParser(description=__doc__.split("\n")[0])
    ap.add_argument("--port", default="/dev/ttyACM0", help="device name linked to the pty (default /dev/ttyACM0)")
    ap.add_argument("--version", default="M,1,24,20200219", help="V reply: REV,MAJOR,MINOR,DATE or MAJOR.MINOR")
    ap.add_argument("--velocity", type=float, default=4.0, help="mean flow velocity in ft/s (default 4)")
    ap.add_argument("--wall", type=float, default=182.0, help="pipe wall the thickness gauge finds, 1/1000 in")
    ap.add_argument("--soc", type=float, default=76.0, help="battery state of charge at start, %% (default 76)")
    ap.add_argument("--no-ac", action="store_true", help="no external power: the battery discharges")
    ap.add_argument("--reject", type=int, action="append", default=[], metavar="PARAM",
                    help="answer L and R of PARAM with E (repeatable)")
    ap.add_argument("--bad-flash", action="store_true", help="one programmed byte doesn't take: the verify fails")
    ap.add_argument("--tiocm-dir", default=os.environ.get("METER_TIOCM_DIR", "/tmp"),
                    help="folder of the modem-line socket (default $METER_TIOCM_DIR or /tmp)")
    ap.add_argument("--seed", type=int, default=1, help="seed of the measurement noise")
    ap.add_argument("--verbose", action="store_true", help="print the traffic on stderr")
    ap.add_argument("--write-loader", metavar="FILE", help="write a boot loader image (FlowBlaster.bin) and exit")
    ap.add_argument("--write-firmware", metavar="FILE", help="write a firmware S-record file (flowdsp.hex) and exit")
    ap.add_argument("--firmware-lines", type=int, default=64, help="S3 records in --write-firmware (default 64)")
    args = ap.parse_args()
    if args.write_loader or args.write_firmware:
        if args.write_loader:
            write_loader(args.write_loader)
        if args.write_firmware:
            write_firmware(args.write_firmware, args.firmware_lines)
        return 0

    master, slave = os.openpty()
    tty.setraw(slave)
    attrs = termios.tcgetattr(slave)
    attrs[4] = attrs[5] = termios.B115200
    termios.tcsetattr(slave, termios.TCSANOW, attrs)
    os.set_blocking(master, False)
    pts = os.ttyname(slave)
    if os.path.lexists(args.port) and not os.path.islink(args.port):
        sys.exit("meter: %s exists and is not a link" % args.port)
    if os.path.lexists(args.port):
        os.unlink(args.port)
    os.symlink(pts, args.port)
    sock_path = os.path.join(args.tiocm_dir, "tiocm-pts-%s.sock" % pts.rsplit("/", 1)[1])
    if os.path.lexists(sock_path):
        os.unlink(sock_path)
    modem = socket.socket(socket.AF_UNIX, socket.SOCK_DGRAM)
    modem.bind(sock_path)

    out = bytearray()

    def write(data):
        out.extend(data)
        flush()

    def flush():
        try:
            del out[:os.write(master, out)]
        except BlockingIOError:
            pass

    meter = Meter(args, write, slave)
    running = [True]

    def stop(*_):
        running[0] = False

    for sig in (signal.SIGTERM, signal.SIGINT, signal.SIGHUP):
        signal.signal(sig, stop)
    signal.signal(signal.SIGUSR1, lambda *_: meter.corrupt())

    def mute(*_):
        meter.muted = not meter.muted
        meter.say("muted" if meter.muted else "answering")

    signal.signal(signal.SIGUSR2, mute)
    print("meter: %s -> %s, modem lines on %s" % (args.port, pts, sock_path), flush=True)
    try:
        while running[0]:
            try:
                readable, writable, _ = select.select([modem, master], [master] if out else [], [], 0.02)
            except InterruptedError:
                continue
            if modem in readable:
                meter.lines(int(number(modem.recv(64).decode("ascii", "replace").strip())))
            if master in readable:
                try:
                    meter.feed(os.read(master, 65536))
                except (BlockingIOError, OSError):
                    pass
            if writable:
                flush()
            meter.tick(bool(out))
    finally:
        if os.path.islink(args.port) and os.readlink(args.port) == pts:
            os.unlink(args.port)
        modem.close()
        if os.path.lexists(sock_path):
            os.unlink(sock_path)
    return 0


if __name__ == "__main__":
    sys.exit(main())
