#!/usr/bin/env python3
"""Writes a form's .resx with blank placeholder art (the product's artwork is not in the repository).

    resxgen.py OUT.resx KEY=SPEC ...

SPEC is one of
    image:WxH[:RRGGBB]      a PNG of one flat colour (System.Drawing.Bitmap)
    imagelist:N:WxH         an ImageListStreamer holding N flat images, each a shade lighter than the last
    rectf                   an empty System.Drawing.RectangleF (designer trackers)

Mono can read an ImageListStreamer but not write one, so the stream is produced here in the layout that
the framework's reader takes: a BinaryFormatter record of class ImageListStreamer whose Data member is
"MSFt" + run-length pairs over the image-list header, a 24-bit bitmap strip and its 1-bit mask.
"""
import base64
import struct
import sys
import zlib

SWF = "System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"
SD = "System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"


def png(w, h, rgb):
    # 32-bit RGBA: Mono leaves transparent labels blank over a 24-bit background image
    raw = b"".join(b"\x00" + (bytes(rgb) + b"\xff") * w for _ in range(h))

    def chunk(kind, data):
        return struct.pack(">I", len(data)) + kind + data + struct.pack(">I", zlib.crc32(kind + data))
    return (b"\x89PNG\r\n\x1a\n" + chunk(b"IHDR", struct.pack(">IIBBBBB", w, h, 8, 6, 0, 0, 0))
            + chunk(b"IDAT", zlib.compress(raw, 9)) + chunk(b"IEND", b""))


def bmp(w, h, bpp, bits, palette=b""):
    # the image-list reader takes bfSize as the header length and adds biSizeImage to it
    off = 54 + len(palette)
    info = struct.pack("<IiiHHIIiiII", 40, w, h, 1, bpp, 0, len(bits), 0, 0, len(palette) // 4, 0)
    return struct.pack("<2sIHHI", b"BM", off, 0, 0, off) + info + palette + bits


def imagelist(n, cx, cy):
    cols = 4
    rows = max(1, (n + cols - 1) // cols)
    w, h = cx * cols, cy * rows
    strip = bytearray()
    for y in range(h):                       # bottom-up rows; image i sits at column i % 4, row i // 4
        row_index = (h - 1 - y) // cy
        for x in range(w):
            i = min(row_index * cols + x // cx, n - 1)
            shade = 0xA0 + (0x40 * i // max(1, n - 1) if n > 1 else 0)
            strip += bytes((shade, shade, shade))
    stride = ((w + 31) // 32) * 4
    mask = bmp(w, h, 1, b"\x00" * (stride * h), b"\x00\x00\x00\x00\xff\xff\xff\x00")
    raw = struct.pack("<HHHHHHHIHhhhh", 0x4C49, 0x101, n, n, 4, cx, cy, 0xFFFFFFFF, 0x21, -1, -1, -1, -1)
    raw += bmp(w, h, 24, bytes(strip)) + mask
    data = bytearray(b"MSFt")
    i = 0
    while i < len(raw):
        j = i
        while j < len(raw) and raw[j] == raw[i] and j - i < 255:
            j += 1
        data += bytes((j - i, raw[i]))
        i = j
    return binary_formatter("System.Windows.Forms.ImageListStreamer", bytes(data))


def lpstring(s):
    b = s.encode()
    n, out = len(b), bytearray()
    while True:
        c, n = n & 0x7F, n >> 7
        out.append(c | (0x80 if n else 0))
        if not n:
            return bytes(out) + b


def binary_formatter(type_name, data):
    out = bytearray(struct.pack("<BiiII", 0, 1, -1, 1, 0))                     # stream header
    out += b"\x0c" + struct.pack("<i", 2) + lpstring(SWF)                        # library
    out += b"\x05" + struct.pack("<i", 1) + lpstring(type_name) + struct.pack("<i", 1) + lpstring("Data")
    out += b"\x07\x02" + struct.pack("<i", 2)                                    # member Data: byte[]
    out += b"\x09" + struct.pack("<i", 3)                                        # reference to the array
    out += b"\x0f" + struct.pack("<iiB", 3, len(data), 2) + data + b"\x0b"       # byte array, end
    return bytes(out)


def rectangle_f():
    out = bytearray(struct.pack("<BiiII", 0, 1, -1, 1, 0))
    out += b"\x0c" + struct.pack("<i", 2) + lpstring(SD)
    out += b"\x05" + struct.pack("<i", 1) + lpstring("System.Drawing.RectangleF") + struct.pack("<i", 4)
    out += b"".join(lpstring(m) for m in ("x", "y", "width", "height"))
    out += b"\x00" * 4 + b"\x0b" * 4 + struct.pack("<i", 2)                     # four Singles
    return bytes(out + struct.pack("<4f", 0, 0, 0, 0) + b"\x0b")


def entry(key, spec):
    parts = spec.split(":")
    if parts[0] == "image":
        w, h = map(int, parts[1].split("x"))
        rgb = bytes.fromhex(parts[2]) if len(parts) > 2 else b"\xd8\xd8\xd8"
        return ('  <data name="%s" type="System.Drawing.Bitmap, System.Drawing" '
                'mimetype="application/x-microsoft.net.object.bytearray.base64">\n    <value>%s</value>\n  </data>\n'
                % (key, base64.b64encode(png(w, h, rgb)).decode()))
    if parts[0] == "imagelist":
        cx, cy = map(int, parts[2].split("x"))
        return ('  <data name="%s" mimetype="application/x-microsoft.net.object.binary.base64">\n'
                '    <value>%s</value>\n  </data>\n' % (key, base64.b64encode(imagelist(int(parts[1]), cx, cy)).decode()))
    if parts[0] == "rectf":
        # RectangleF has no TypeConverter: its resx value is a BinaryFormatter record, as the designer writes it
        return ('  <data name="%s" mimetype="application/x-microsoft.net.object.binary.base64">\n'
                '    <value>%s</value>\n  </data>\n' % (key, base64.b64encode(rectangle_f()).decode()))
    raise SystemExit("unknown spec " + spec)


def main(out, specs):
    text = ('<?xml version="1.0" encoding="utf-8"?>\n<!-- blank placeholder art, made by: tools/resxgen.py %s -->\n<root>\n'
            '  <resheader name="resmimetype">\n    <value>text/microsoft-resx</value>\n  </resheader>\n'
            '  <resheader name="version">\n    <value>2.0</value>\n  </resheader>\n'
            '  <resheader name="reader">\n    <value>System.Resources.ResXResourceReader, %s</value>\n  </resheader>\n'
            '  <resheader name="writer">\n    <value>System.Resources.ResXResourceWriter, %s</value>\n  </resheader>\n'
            % (" ".join(specs).replace("--", "- -"), SWF, SWF))
    for s in specs:
        key, spec = s.rsplit("=", 1)
        text += entry(key, spec)
    with open(out, "w", newline="\r\n") as f:
        f.write(text + "</root>\n")


if __name__ == "__main__":
    main(sys.argv[1], sys.argv[2:])
