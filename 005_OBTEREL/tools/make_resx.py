#!/usr/bin/env python3
"""Writes 005's form resources (src/FormResources/<Form>.resx): for every resources.GetObject name the
designers ask for, a blank placeholder of the kind they cast it to (icon, 16x16 or 32x32 picture,
image list with one 16x16 picture per key name). Image lists are written in the ImageListStreamer
binary form (BinaryFormatter record around the run-length coded "MSFt" image-list data)."""
import base64, glob, os, re, struct, zlib

SRC = os.path.join(os.path.dirname(os.path.abspath(__file__)), '..', 'src')

def png(size):
    raw = b''.join(b'\x00' + b'\xff\xff\xff' * size for _ in range(size))
    def chunk(t, d):
        return struct.pack('>I', len(d)) + t + d + struct.pack('>I', zlib.crc32(t + d) & 0xffffffff)
    return (b'\x89PNG\r\n\x1a\n' + chunk(b'IHDR', struct.pack('>IIBBBBB', size, size, 8, 2, 0, 0, 0))
            + chunk(b'IDAT', zlib.compress(raw)) + chunk(b'IEND', b''))

def ico():
    bmp = struct.pack('<IiiHHIIiiII', 40, 16, 32, 1, 32, 0, 0, 0, 0, 0, 0) + b'\xff\xff\xff\x00' * 256 + b'\x00' * 64
    return struct.pack('<HHH', 0, 1, 1) + struct.pack('<BBBBHHII', 16, 16, 0, 0, 1, 32, len(bmp), 22) + bmp

def bmp24(w, h):
    row = (w * 3 + 3) & ~3
    pix = b'\xff' * (row * h)
    return (b'BM' + struct.pack('<IHHI', 54 + len(pix), 0, 0, 54)
            + struct.pack('<IiiHHIIiiII', 40, w, h, 1, 24, 0, 0, 3780, 3780, 0, 0) + pix)

def image_list(n):
    rows = (n + 3) // 4
    head = b'IL' + struct.pack('<HHHHHHI', 0x0101, n, n, 4, 16, 16, 0xffffffff) + struct.pack('<H', 0x1009) + b'\xff' * 8
    data = head + bmp24(64, 16 * rows) * 2
    rle, i = bytearray(), 0
    while i < len(data):
        j = i
        while j < len(data) and j - i < 255 and data[j] == data[i]:
            j += 1
        rle += bytes([j - i, data[i]])
        i = j
    arr = b'MSFt' + bytes(rle)
    asm = b'System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089'
    cls = b'System.Windows.Forms.ImageListStreamer'
    rec = (b'\x00\x01\x00\x00\x00\xff\xff\xff\xff\x01\x00\x00\x00\x00\x00\x00\x00'
           + b'\x0c\x02\x00\x00\x00' + bytes([len(asm)]) + asm
           + b'\x05\x01\x00\x00\x00' + bytes([len(cls)]) + cls + b'\x01\x00\x00\x00\x04Data\x07\x02\x02\x00\x00\x00'
           + b'\x09\x03\x00\x00\x00' + b'\x0f\x03\x00\x00\x00' + struct.pack('<i', len(arr)) + b'\x02' + arr + b'\x0b')
    return rec

def b64(b):
    s = base64.b64encode(b).decode()
    return '\n'.join('        ' + s[k:k + 80] for k in range(0, len(s), 80))

HEAD = '''<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
'''

def main():
    out = os.path.join(SRC, 'FormResources')
    os.makedirs(out, exist_ok=True)
    for f in sorted(glob.glob(os.path.join(SRC, '*.[Dd]esigner.vb'))):
        s = open(f, encoding='utf-8').read()
        m = re.search(r'ComponentResourceManager\(GetType\((\w+)\)\)', s)
        if not m:
            continue
        items = []
        for name in sorted(set(re.findall(r'resources\.GetObject\("([^"]+)"\)', s))):
            if name == '$this.Icon':
                items.append((name, 'System.Drawing.Icon, System.Drawing', 'bytearray', ico()))
            elif name.endswith('.ImageStream'):
                ctl = name[:-len('.ImageStream')]
                keys = re.findall(r'Me\.%s\.Images\.SetKeyName\((\d+)' % re.escape(ctl), s)
                if 'ImageCollectionStreamer' in s.split('"%s"' % name, 1)[1][:80]:
                    continue  # DevExpress image collections: the stand-in keeps its own pictures
                items.append((name, None, 'binary', image_list(max([int(k) + 1 for k in keys] or [1]))))
            elif name.endswith('.OcxState'):
                continue  # the Cell50 stand-in keeps no ActiveX state
            else:
                items.append((name, 'System.Drawing.Bitmap, System.Drawing', 'bytearray', png(32 if name.endswith('LargeGlyph') else 16)))
        with open(os.path.join(out, m.group(1) + '.resx'), 'w', encoding='utf-8', newline='\n') as w:
            w.write(HEAD)
            for name, typ, mime, data in items:
                t = ' type="%s"' % typ if typ else ''
                w.write('  <data name="%s"%s mimetype="application/x-microsoft.net.object.%s.base64">\n    <value>\n%s\n</value>\n  </data>\n'
                        % (name.replace('$', '$'), t, mime, b64(data)))
            w.write('</root>\n')

def my_resources():
    """My/Resources/Resources.resx: the pictures and icons the code takes from My.Resources."""
    src = ''.join(open(f, encoding='utf-8').read() for f in glob.glob(os.path.join(SRC, '*.vb')))
    used = sorted(set(re.findall(r'My\.Resources\.(?:Resources\.)?(\w+)', src)) - {'Resources'})
    designer = open(os.path.join(SRC, 'My', 'Resources', 'Resources.Designer.vb'), encoding='utf-8').read()
    with open(os.path.join(SRC, 'My', 'Resources', 'Resources.resx'), 'w', encoding='utf-8', newline='\n') as w:
        w.write(HEAD)
        for name in used:
            m = re.search(r'Property %s\(\) As System\.Drawing\.(\w+)' % name, designer)
            if m.group(1) == 'Icon':
                typ, data = 'System.Drawing.Icon, System.Drawing', ico()
            else:
                typ, data = 'System.Drawing.Bitmap, System.Drawing', png(16)
            w.write('  <data name="%s" type="%s" mimetype="application/x-microsoft.net.object.bytearray.base64">\n    <value>\n%s\n</value>\n  </data>\n'
                    % (name, typ, b64(data)))
        w.write('</root>\n')

main()
my_resources()
