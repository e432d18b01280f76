#!/usr/bin/env python3
"""Does the browser's part of native messaging for BridaZo.Chrome.Host: frames one JSON message
(4-byte little-endian length + UTF-8 JSON), starts the host under mono, reads and prints the framed reply.
Usage: sign.py ['{"action":"SignAuthToken","authToken":"hello","certThumbPrint":"<thumbprint>","nonce":"1"}']
(an empty certThumbPrint opens the certificate picker; it needs a DISPLAY)"""
import json, os, struct, subprocess, sys

here = os.path.dirname(os.path.abspath(__file__))
exe = os.environ.get("HOST_EXE", os.path.join(here, "..", "src", "bin", "Release", "net48", "BridaZo.Chrome.Host.exe"))
msg = sys.argv[1] if len(sys.argv) > 1 else '{"action":"GetSelCertFromToken","certThumbPrint":"","nonce":"1"}'
data = json.dumps(json.loads(msg)).encode("utf-8")
out = subprocess.run(["mono", exe], input=struct.pack("<I", len(data)) + data, stdout=subprocess.PIPE,
                     env=dict(os.environ, MONO_IOMAP="all"), check=True).stdout
(length,) = struct.unpack("<I", out[:4])
print(out[4:4 + length].decode("utf-8"))
