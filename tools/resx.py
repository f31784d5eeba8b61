#!/usr/bin/env python3
"""Writes the .resx files that a part's designer code asks for, with blank placeholder art.

usage: tools/resx.py <part>/src
The part's My.Resources images go to <src>/Resources/<its ResourceManager name>.resx.
For each class that builds a ComponentResourceManager, writes <src>/Resources/<Namespace.Class>.resx
with every key its code reads through resources.GetObject (Image: a blank 16x16 PNG, a button face,
also an image of a list whose images the code puts on buttons, a plain grey 151x151 one; Icon: a blank
16x16 icon; ImageListStreamer: as many blank images as the code names with Images.SetKeyName). The
image of a tool bar button that shows its image alone is a grey 16x16 square, so the button shows.
A face is 151x151, a size no control here has: Mono's libgdiplus leaves an image unscaled when one of
its sides already fits the control, and the rest of the button stays black.
The project embeds them as "<Namespace.Class>.resources" (see Directory.Build.targets).
"""
import base64, os, re, struct, sys, zlib

def png(w=16, h=16, rgba=b"\0\0\0\0", edge=None):
    edge = edge or rgba
    raw = b"".join(b"\0" + (edge * w if y in (0, h - 1) else edge + rgba * (w - 2) + edge) for y in range(h))
    chunk = lambda t, d: struct.pack(">I", len(d)) + t + d + struct.pack(">I", zlib.crc32(t + d))
    return (b"\x89PNG\r\n\x1a\n" + chunk(b"IHDR", struct.pack(">IIBBBBB", w, h, 8, 6, 0, 0, 0))
            + chunk(b"IDAT", zlib.compress(raw)) + chunk(b"IEND", b""))

def bmp(w, h, color=b"\xff\xff\xff", size=None):
    stride = (w * 3 + 3) & ~3
    bits = (color * w + b"\0" * (stride - w * 3)) * h
    info = struct.pack("<IiiHHIIiiII", 40, w, h, 1, 24, 0, len(bits), 0, 0, 0, 0)
    return b"BM" + struct.pack("<IHHI", size or 14 + 40 + len(bits), 0, 0, 54) + info + bits

def ico(w=16):
    xor = b"\0\0\0\0" * w * w
    mask = b"\0\0\0\0" * w  # 1 bpp rows padded to 32 bits
    dib = struct.pack("<IiiHHIIiiII", 40, w, w * 2, 1, 32, 0, len(xor) + len(mask), 0, 0, 0, 0) + xor + mask
    return struct.pack("<HHH", 0, 1, 1) + struct.pack("<BBBBHHII", w, w, 0, 0, 1, 32, len(dib), 22) + dib

def imagelist(count, w=16, h=16):
    """The ImageListStreamer's serialized form: its "Data" is an 'MSFt' run-length stream of an
    image-list header and one bitmap holding the images four to a row (its file header counts the
    headers alone, as the list's readers expect)."""
    rows = max(1, (count + 3) // 4)
    body = struct.pack("<HHHHHHHIH4h", 0x4C49, 0x101, count, count, 4, w, h, 0xFFFFFFFF, 0x18, -1, -1, -1, -1) + bmp(4 * w, rows * h, size=54)
    data = bytearray(b"MSFt")
    i = 0
    while i < len(body):
        j = i
        while j < len(body) and j - i < 255 and body[j] == body[i]:
            j += 1
        data += bytes([j - i, body[i]])
        i = j
    lib = "System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089"
    s = lambda t: (lambda b: bytes([len(b)]) + b)(t.encode())  # strings here are under 128 bytes
    out = b"\x00" + struct.pack("<iiii", 1, -1, 1, 0)          # header
    out += b"\x0c" + struct.pack("<i", 2) + s(lib)              # library
    out += b"\x05" + struct.pack("<i", 1) + s("System.Windows.Forms.ImageListStreamer")
    out += struct.pack("<i", 1) + s("Data") + b"\x07" + b"\x02" + struct.pack("<i", 2)
    out += b"\x09" + struct.pack("<i", 3)                       # Data -> object 3
    out += b"\x0f" + struct.pack("<ii", 3, len(data)) + b"\x02" + bytes(data)
    return out + b"\x0b"

HEAD = '''<?xml version="1.0" encoding="utf-8"?>
<root>
  <resheader name="resmimetype"><value>text/microsoft-resx</value></resheader>
  <resheader name="version"><value>2.0</value></resheader>
  <resheader name="reader"><value>System.Resources.ResXResourceReader, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
  <resheader name="writer"><value>System.Resources.ResXResourceWriter, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089</value></resheader>
'''
DRAWING = "System.Drawing, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"
BYTES = "application/x-microsoft.net.object.bytearray.base64"

FACES = [("ImageEnabledOFF", b"\xd4\xd0\xc8\xff"), ("ButtonImageOFF", b"\xd4\xd0\xc8\xff"),
         ("ImageEnabledON", b"\xb0\xac\xa4\xff"), ("ButtonImageON", b"\xb0\xac\xa4\xff"),
         ("ImageDisabled", b"\xe8\xe6\xe2\xff"), ("ButtonImageDisabled", b"\xe8\xe6\xe2\xff")]

def entry(name, kind, count=0):
    if kind == "ImageListStreamer":
        t, m, v = None, "application/x-microsoft.net.object.binary.base64", imagelist(count)
    elif kind == "Icon":
        t, m, v = "System.Drawing.Icon, " + DRAWING, BYTES, ico()
    else:
        # a button's face (off, on, disabled) is a plain grey one, so its caption shows
        face = next((c for k, c in FACES if name.endswith(k) or kind == k), None)
        v = png(151, 151, face) if face else png(16, 16, FACES[0][1], b"\x80\x80\x80\xff") if kind == "ToolIcon" else png()
        t, m = "System.Drawing.Bitmap, " + DRAWING, BYTES
    attr = f' type="{t}"' if t else ""
    return f'  <data name="{name}"{attr} mimetype="{m}"><value>{base64.b64encode(v).decode()}</value></data>\n'

def main(src):
    proj = next(f for f in os.listdir(src) if f.endswith("proj"))
    rootns = (re.search(r"<RootNamespace>([^<]*)<", open(os.path.join(src, proj)).read()) or [None, ""])[1]
    classes, texts = {}, {}
    for dirpath, _, files in os.walk(src):
        if "/obj" not in dirpath and "/bin" not in dirpath:
            for f in files:
                if f.endswith((".vb", ".cs")):
                    texts[f] = open(os.path.join(dirpath, f), encoding="utf-8-sig", errors="replace").read()
    # image lists whose images the code puts on buttons as their faces
    facelists = set(re.findall(r"\.(?:ImageEnabledOFF|ButtonImageOFF)\s*=\s*(?:Me\.)?(\w+)\.Images", "".join(texts.values())))
    # the images of tool bar buttons that show their image alone (the name is in their tool tip)
    items = set(re.findall(r"Me\.(\w+)\.DisplayStyle = System\.Windows\.Forms\.ToolStripItemDisplayStyle\.Image\s*$", "".join(texts.values()), re.M))
    toolicons = {n for t in texts.values() for i, n in re.findall(r"Me\.(\w+)\.Image = My\.Resources\.(?:Resources\.)?(\w+)", t) if i in items}
    toolicons |= {i + ".Image" for i in items}
    for dirpath, _, files in os.walk(src):
        if "/obj" in dirpath or "/bin" in dirpath:
            continue
        for f in files:
            if not f.endswith((".vb", ".cs")):
                continue
            text = open(os.path.join(dirpath, f), encoding="utf-8-sig", errors="replace").read()
            m = re.search(r"ComponentResourceManager\((?:GetType|typeof)\(([\w.]+)\)\)", text)
            if not m:
                continue
            cls = m.group(1)
            if "." not in cls:
                ns = [n for n in re.findall(r"^\s*namespace\s+([\w.]+)", text, re.M | re.I)]
                root = [rootns] if f.endswith(".vb") else []  # a C# namespace is written out whole
                cls = ".".join(p for p in root + ns[:1] + [cls] if p)
            keys = classes.setdefault(cls, {})
            for key, kind in re.findall(r'GetObject\("([^"]+)"\)\)?,\s*(?:System\.(?:Drawing|Windows\.Forms)\.)?(\w+)\)', text):
                keys[key] = kind
            for kind, key in re.findall(r'\((?:System\.(?:Drawing|Windows\.Forms)\.)?(\w+)\)\s*\(?resources\.GetObject\("([^"]+)"\)', text):
                keys[key] = kind
            for lst, key in re.findall(r'\b(\w+)\.Images\.Add\(CType\(resources\.GetObject\("([^"]+)"\)', text):
                if lst in facelists:
                    keys[key] = "ImageEnabledOFF"
            for key in [k for k in keys if k in toolicons]:
                keys[key] = "ToolIcon"
            for key in [k for k, v in keys.items() if v == "ImageListStreamer"]:
                lst = key.rsplit(".", 1)[0]
                n = len(re.findall(r"\b%s\.Images\.SetKeyName\(" % re.escape(lst), text))
                keys[key] = ("ImageListStreamer", n)
    # My.Resources: every Bitmap that the part's Resources.Designer.vb declares or its code names.
    my, myname = set(), rootns + ".Resources"
    for dirpath, _, files in os.walk(src):
        for f in files:
            if f.endswith(".vb") and "/obj" not in dirpath:
                text = open(os.path.join(dirpath, f), encoding="utf-8-sig", errors="replace").read()
                my.update(re.findall(r"My\.Resources\.(?:Resources\.)?(\w+)", text))
                m = re.search(r'New Global\.System\.Resources\.ResourceManager\("([^"]+)"', text)
                if m and "Namespace My.Resources" in text:
                    myname = m.group(1)
                    my.update(re.findall(r"ReadOnly Property (\w+)\(\) As System\.Drawing\.Bitmap", text))
    my -= {"Resources", "ResourceManager", "Culture"}
    if my:
        classes[myname] = {k: "ToolIcon" if k in toolicons else "Bitmap" for k in my}
    os.makedirs(os.path.join(src, "Resources"), exist_ok=True)
    for cls, keys in classes.items():
        with open(os.path.join(src, "Resources", cls + ".resx"), "w", encoding="utf-8") as out:
            out.write(HEAD)
            for key in sorted(keys):
                kind = keys[key]
                out.write(entry(key, *kind) if isinstance(kind, tuple) else entry(key, kind))
            out.write("</root>\n")
        print(cls, len(keys))

if __name__ == "__main__":
    main(sys.argv[1])
