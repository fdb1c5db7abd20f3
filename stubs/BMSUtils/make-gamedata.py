#!/usr/bin/env python3
# Writes the binary files of the stand-in game folder (stubs/GameInstall) in the plain layouts the
# BMSUtils stand-in reads (see the tops of Campaign.cs, Terrain.cs, Resources.cs, ClassTables.cs):
# one TE file (te_new.tac), a small terrain, the map icon bundles and KoreaObj.hdr.
import os, struct, zlib

ROOT = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'GameInstall', 'Data')
FEET_PER_KM = 3280.84
VERSION = 106

def p(fmt, *v): return struct.pack('<' + fmt, *v)
def text(s, n): return s.encode('ascii').ljust(n, b'\0')
def vu(num, creator=1): return p('II', num, creator)

def lzss_literals(data):
    # Valid LZSS stream made of literal items only (flag byte 0xFF before every 8 bytes).
    out = bytearray()
    for i in range(0, len(data), 8):
        chunk = data[i:i + 8]
        out.append((1 << len(chunk)) - 1)
        out += chunk
    return bytes(out)

def campaign_block():
    b = p('IIIiii', 8 * 3600000, 8 * 3600000, 0, 0, 0, 2)
    b += p('8i', *[0] * 8) + p('8i', *[0] * 8) + p('i', 1) + p('8i', *[0] * 8) + p('i', 0)
    teams = ['Neutral', 'USA', 'ROK', 'DPRK', '', '', '', '']
    for i, t in enumerate(teams):
        b += p('BB', 1 if t else 0, i) + text(t, 20) + text(t + ' team' if t else '', 200)
    b += p('IIII', 0, 0, 0, 0) + p('7h', 0, 0, 1, 1, 1, 1, 0) + p('hh', 1024, 1024)
    b += p('8B', 1, 1, 0, 0, 0, 0, 0, 0) + p('hh', 200, 300)
    b += text('Korea', 40) + text('Stand-in TE', 40) + text('te_new', 40) + text('Stand-in TE', 40)
    b += vu(10) + p('h', 0) + p('h', 0) + p('H', 0) + p('h', 40) + p('h', 1)
    b += p('ff', (120 + 0.5) * FEET_PER_KM, (80 + 0.5) * FEET_PER_KM) + vu(10) + p('hhhh', 0, 35, 0, 0)
    b += p('BBB', 1, 24, 1) + text('Kunsan Airbase', 80) + p('B', 0) + p('i', 0) + p('hh', 1, 0) + text('35th FS', 80)
    b += p('B', 1) + p('III', 0, 0, 0)
    return p('ii', len(lzss_literals(b)), len(b)) + lzss_literals(b)

def base(num, etype, x, y, owner, camp_id, z=0.0, spotted=0):
    return vu(num) + p('Hhhf', etype, x, y, z) + p('IhH', 0, spotted, 0) + p('B', owner) + p('h', camp_id)

def objective(num, etype, x, y, camp_id, name, statuses, parent=0):
    # nameId = campId: the name's line in Campaign/Strings.txt
    r = base(num, etype, x, y, 2, camp_id)
    r += p('Ii', 0, 0) + p('BBBB', 100, 100, 0, statuses) + bytes(statuses)
    r += p('B', 1) + p('h', camp_id) + p('i', parent) + p('BB', 2, 0) + p('f', 1.0)
    r += p('fff', (x + 0.5) * FEET_PER_KM, (y + 0.5) * FEET_PER_KM, 0.0)
    r += p('B', len(name)) + name.encode('ascii')
    return r

def block(count, records):
    return p('hii', count, VERSION, len(records)) + records

def waypoint(x, y, z, arrive, depart, action, formation, speed, target=(0, 0)):
    return p('hhhIIBBf', x, y, z, arrive, depart, action, formation, speed) + vu(*target) + p('B', 0)

def unit(num, etype, x, y, name_id, wps, owner=2, roster=0, spotted=0):
    r = p('H', etype) + base(num, etype, x, y, owner, 0, spotted=spotted)
    r += p('Iii', 0, roster, 0) + p('hh', x, y) + vu(0, 0) + vu(0, 0) + p('BBB', 0, 0, 0) + p('H', 0)
    r += p('hh', name_id, 0) + p('H', len(wps)) + b''.join(wps)
    return r

def flight(num, mission, callsign, wps, weapons):
    r = unit(num, 102, 120, 80, 0, wps)
    # time on target: Arrive of the waypoint before landing
    r += p('Ii', struct.unpack('<I', wps[-2][6:10])[0], 0) + p('BBB', mission, callsign, 1)
    r += vu(20) + vu(10) + vu(0, 0) + p('B', 2)
    ids, counts = weapons
    for _ in range(2):
        r += p('16h', *ids) + bytes(counts)
    r += p('4i', 7000, 7000, 0, 0) + bytes([1, 1, 0, 0]) + p('4i', 1688, 1688, 0, 0)
    return r

def sam_battery(num, etype, x, y, name_id, owner):
    # A spotted battalion whose radar vehicle (roster bits 0-1: vehicle slot 0) is operating.
    return unit(num, etype, x, y, name_id, [], owner, roster=1, spotted=1) + p('Bh', 1, 0) + vu(0, 0) + vu(0, 0) \
        + p('II', 0, 0) + bytes([100, 0, 100, 90])

def teams():
    # RelType stances: 1 Allied (own team, USA-ROK), 3 Neutral (team 0), 5 War (DPRK), 0 none (unused)
    rel = lambda a, b: 1 if a == b else 3 if 0 in (a, b) else 1 if {a, b} <= {1, 2} else 5 if {a, b} <= {1, 2, 3} else 0
    return b''.join(p('BB', t, 8) + bytes(rel(t, o) for o in range(8)) + p('B', 0) for t in range(8))

def te_file():
    # Airbases: class table entry 11 (the chart readers skip entry 0).
    objs = objective(1, 111, 120, 80, 1, 'Kunsan Airbase', 2) + objective(2, 111, 150, 100, 2, 'Osan Airbase', 2) \
        + objective(3, 101, 121, 82, 3, 'Kunsan TACAN', 1, parent=1)
    obd = vu(1) + p('I', 0) + p('BBBB', 2, 100, 100, 0) + p('B', 2) + bytes(2)
    pst = p('i', 1) + p('ff', 394000.0, 262000.0) + vu(1) + p('hh', 0, 0)
    strike_wps = [waypoint(120, 80, 0, 28800000, 28800000, 1, 0x80, 0, (1, 1)),
                  waypoint(135, 90, 2000, 29400000, 29400000, 0, 0x81, 450),
                  waypoint(150, 100, 1500, 30000000, 30000000, 17, 0x81, 480, (2, 1)),
                  waypoint(120, 80, 0, 31800000, 31800000, 7, 0x80, 0, (1, 1))]
    cap_wps = [waypoint(120, 80, 0, 28500000, 28500000, 1, 0x80, 0, (1, 1)),
               waypoint(140, 95, 2500, 29100000, 32700000, 12, 0x82, 420),
               waypoint(120, 80, 0, 33600000, 33600000, 7, 0x80, 0, (1, 1))]
    none = [0] * 16
    uni = unit(10, 104, 120, 80, 35, []) + p('iB', 100000, 1) + vu(1) + p('i', 3) + bytes([40, 80, 20]) \
        + p('B', 2) + p('hBB', 1, 3, 0) + p('hBB', 2, 2, 0)
    uni += unit(20, 103, 120, 80, 0, []) + p('B', 2) + vu(30) + vu(31) + p('II', 28500000, 30000000)
    uni += flight(30, 15, 5, strike_wps, ([0, 0, 1, 1, 2] + none[:11], [1, 1, 3, 3, 1] + none[:11]))
    uni += flight(31, 2, 6, cap_wps, ([0, 0] + none[:14], [1, 1] + none[:14]))
    # SAM batteries: SA-6 and SA-2 of DPRK (team 3) near the strike route, a ROK Hawk south of Kunsan.
    uni += sam_battery(40, 105, 160, 110, 12, 3) + sam_battery(41, 112, 140, 100, 13, 3) + sam_battery(42, 113, 116, 74, 14, 2)
    files = [('te_new.ver', str(VERSION).encode('ascii')), ('te_new.cmp', campaign_block()),
             ('te_new.obj', block(3, objs)), ('te_new.obd', block(1, obd)), ('te_new.pst', pst),
             ('te_new.uni', block(7, uni)), ('te_new.tea', block(8, teams()))]
    data, entries, off = b'', b'', 4
    # .PLT: the callsigns' names, Int16 count, then Byte length and text each (flights 30 and 31 fly 5 and 6)
    files.append(('te_new.plt', p('h', 7) + b''.join(p('B', len(c)) + c.encode('ascii') for c in ['Enfield', 'Springfield', 'Uzi', 'Colt', 'Dodge', 'Fang', 'Cobra'])))
    for name, content in files:
        entries += p('B', len(name)) + name.encode('ascii') + p('II', off + len(data), len(content))
        data += content
    return p('i', 4 + len(data)) + data + p('i', len(files)) + entries

def bmp(w, h, rgb, key=(248, 0, 248)):
    rows = b''
    for y in range(h):
        row = b''
        for x in range(w):
            edge = x in (0, w - 1) or y in (0, h - 1)
            r, g, b_ = key if edge else rgb
            row += bytes([b_, g, r])
        rows += row + bytes((4 - len(row) % 4) % 4)
    return b'BM' + p('IHHI', 54 + len(rows), 0, 0, 54) + p('IiiHHIIiiII', 40, w, h, 1, 24, 0, len(rows), 2835, 2835, 0, 0) + rows

def bundle(path, icons):
    idx, rsc = p('i', len(icons)), b''
    for rid, img in icons:
        idx += p('i', 1) + text(rid, 32) + p('ii', len(rsc), len(img))
        rsc += img
    open(path + '.idx', 'wb').write(idx)
    open(path + '.rsc', 'wb').write(rsc)

def main():
    os.makedirs(os.path.join(ROOT, 'Campaign'), exist_ok=True)
    open(os.path.join(ROOT, 'Campaign', 'te_new.tac'), 'wb').write(te_file())
    terr = os.path.join(ROOT, 'TerrData', 'korea', 'terrain')
    os.makedirs(terr, exist_ok=True)
    spacing = 1024 * FEET_PER_KM / 7
    open(os.path.join(terr, 'theater.map'), 'wb').write(p('ffi', 37.0, 125.0, 3) + p('iif', 32, 32, spacing / 4) + p('iif', 16, 16, spacing / 2) + p('iif', 8, 8, spacing))
    open(os.path.join(terr, 'theater.L2'), 'wb').write(b''.join(p('hH', 100 * (r + c), (r * 8 + c) % 16) for r in range(8) for c in range(8)))
    tex = os.path.join(ROOT, 'TerrData', 'korea', 'texture')
    os.makedirs(tex, exist_ok=True)
    # One set of 16 tiles (tile id = set * 16 + tile): the texture ids of theater.L2 (0-15) are its tiles.
    open(os.path.join(tex, 'texture.bin'), 'wb').write(p('ii', 1, 16) + p('iB', 16, 1) + b''.join(text('H%07d' % t, 20) + p('ii', 0, 0) for t in range(16)))
    res = os.path.join(ROOT, 'Art', 'resource')
    os.makedirs(res, exist_ok=True)
    colors = {'blu': (0, 0, 255), 'brn': (139, 69, 19), 'grn': (0, 160, 0), 'gry': (128, 128, 128),
              'orn': (255, 140, 0), 'red': (255, 0, 0), 'wht': (255, 255, 255), 'ylw': (255, 255, 0)}
    for k, c in colors.items():
        bundle(os.path.join(res, k + 'dark'), [('ICON_AIRBASE', bmp(16, 16, c)), ('ICON_FLIGHT', bmp(12, 12, c))])
    obj = os.path.join(ROOT, 'TerrData', 'objects')
    open(os.path.join(obj, 'KoreaObj.hdr'), 'wb').write(p('i', 2) + p('6f', -50, 50, -50, 50, 0, 40) + p('6f', -200, 200, -100, 100, 0, 120))

main()
