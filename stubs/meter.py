#!/usr/bin/env python3
"""Stand-in for M-Bus meters on a serial line (the devices cannot be had here).
Opens a pseudo-terminal, links its other end to PATH (the port to enter in the settings) and
answers REQ_UD2 (10 5B A CS 16) for the meters given with RSP_UD frames that it builds itself;
an unknown address gets no answer. Mono needs ptyfix.so preloaded to open the port.
Usage: meter.py PATH ADDRESS:ID:ENERGY_KWH:VOLUME_LITRES:FLOW_TEMP_HUNDREDTHS_C ..."""
import os, pty, sys, tty


def bcd(number, size):
    return bytes((number // 10 ** (2 * k + 1) % 10) << 4 | number // 10 ** (2 * k) % 10 for k in range(size))


def rsp_ud(address, ident, energy, volume, temperature, access):
    maker = (ord("S") - 64) << 10 | (ord("T") - 64) << 5 | (ord("B") - 64)
    body = bytes([0x08, address, 0x72]) + bcd(ident, 4) + maker.to_bytes(2, "little")
    body += bytes([1, 0x04, access, 0, 0, 0])  # version, medium heat, access no, status, signature
    body += bytes([0x0C, 0x06]) + bcd(energy, 4)  # energy, 8 BCD digits, kWh
    body += bytes([0x04, 0x13]) + volume.to_bytes(4, "little")  # volume, 32-bit integer, litres
    body += bytes([0x02, 0x59]) + temperature.to_bytes(2, "little")  # flow temperature, 0.01 °C
    return bytes([0x68, len(body), len(body), 0x68]) + body + bytes([sum(body) % 256, 0x16])


meters = {}
for spec in sys.argv[2:]:
    address, *values = (int(v) for v in spec.split(":"))
    meters[address] = values
master, slave = pty.openpty()
tty.setraw(slave)
if os.path.lexists(sys.argv[1]):
    os.remove(sys.argv[1])
os.symlink(os.ttyname(slave), sys.argv[1])
data, access = b"", 0
while True:
    data += os.read(master, 64)
    while len(data) >= 5:
        if data[0] == 0x10 and data[1] == 0x5B and data[3] == (0x5B + data[2]) % 256 and data[4] == 0x16:
            if data[2] in meters:
                access = (access + 1) % 256
                os.write(master, rsp_ud(data[2], *meters[data[2]], access))
            data = data[5:]
        else:
            data = data[1:]
