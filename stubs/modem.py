#!/usr/bin/env python3
"""Stand-in for the USB modem with its Etisalat SIM and the network behind it.

It opens a pseudo-terminal, prints the path of its serial side first, and answers the AT
commands that the charge, transfer and SMS screens send: identity (AT+CIMI, AT+CGSN), signal
(AT+CSQ), USSD (AT+CUSD) with a balance it keeps, the SIM's two message stores in text mode
(AT+CPMS, AT+CMGR, AT+CMGD) and sending in PDU mode (AT+CMGS), where each SMS is decoded and
recorded as one JSON line {"to": ..., "text": ...} in the log file; with the balance used up the
network refuses SMS (+CMS ERROR).
"""
import argparse
import json
import os
import re
import select
import sys
import time
import tty

GSM = ("@£$¥èéùìòÇ\nØø\rÅåΔ_ΦΓΛΩΠΨΣΘΞ\x1bÆæßÉ !\"#¤%&'()*+,-./0123456789:;<=>?"
       "¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà")
SLOTS = 30


def ucs2(text):
    return text.encode("utf-16-be").hex().upper()


def septets(data, count, skip=0):
    """The first count septets packed LSB first in data, leaving out the first skip."""
    bits = int.from_bytes(data, "little")
    return [(bits >> (7 * i)) & 0x7F for i in range(skip, count)]


def amount_text(value):
    return ("%d" % value) if value == int(value) else ("%.2f" % value)


class Modem:
    def __init__(self, args):
        self.imei, self.password, self.balance = args.imei, args.password, args.balance
        self.log = args.log
        self.stores = {"SM": [None] * SLOTS, "ME": [None] * SLOTS}
        self.store = "SM"
        self.pdu_mode = False
        self.pending_transfer = None
        self.parts = {}
        self.reference = 0

    # USSD -----------------------------------------------------------------------------
    def ussd(self, request):
        if "*" not in request and "#" not in request and re.fullmatch(r"(?:[0-9A-Fa-f]{2})+", request):
            data = bytes.fromhex(request)
            request = "".join("@" if s == 0 else chr(s) for s in septets(data, len(data) * 8 // 7))
            request = request.rstrip("@") if len(data) * 8 % 7 == 0 else request
        if self.pending_transfer and request == "1":
            number, amount = self.pending_transfer
            self.pending_transfer = None
            self.balance -= amount
            self.receive("Etisalat", ucs2("تم تحويل %s جنيه الى 2%s رصيدك %s جنيه شكرا لاستخدامك خدمة التحويل"
                                          % (amount_text(amount), number, amount_text(self.balance))))
            return 0, "We are processing your request"
        self.pending_transfer = None
        m = re.fullmatch(r"\*344\*2\*([^*#]+)#", request)
        if m:
            if m.group(1) != self.password:
                return 0, "فشلت العملية"
            return 0, "رصيدك المتبقي %s جنيه" % amount_text(self.balance)
        m = re.fullmatch(r"\*344\*1\*([^*#]+)\*1\*(\d+(?:\.\d+)?)\*(?:[123]\*)?(\d+)\*1\*1#", request)
        if m:
            amount, number = float(m.group(2)), m.group(3)
            if m.group(1) != self.password:
                return 0, "فشلت العملية"
            if amount > self.balance:
                return 0, "Insufficient credit"
            self.balance -= amount
            self.receive("Etisalat", ucs2("تم شحن %s جنيه للرقم %s رصيدك %s جنيه شكرا لاستخدامك خدمة الشحن"
                                          % (amount_text(amount), number, amount_text(self.balance))))
            return 0, "تمت العملية بنجاح"
        m = re.fullmatch(r"\*557\*(\d+)\*(\d+(?:\.\d+)?)#", request)
        if m:
            amount = float(m.group(2))
            if amount > self.balance:
                return 0, "Insufficient credit"
            self.pending_transfer = (m.group(1), amount)
            return 1, "You are going to transfer %s EGP to %s, reply 1 to confirm" % (amount_text(amount), m.group(1))
        if request == "*888#":
            return 0, "رصيدك الحالى %s جنيه" % amount_text(self.balance)
        return None

    # Message stores ---------------------------------------------------------------------
    def receive(self, sender, body):
        slots = self.stores["SM"]
        if None in slots:
            slots[slots.index(None)] = ["REC UNREAD", sender, time.strftime("%y/%m/%d,%H:%M:%S+08"), body]

    def cpms(self):
        used = sum(1 for s in self.stores[self.store] if s)
        return "+CPMS: %d,%d,%d,%d,%d,%d" % (used, SLOTS, used, SLOTS, used, SLOTS)

    # Sending ----------------------------------------------------------------------------
    def submit(self, pdu):
        data = bytes.fromhex(pdu)
        i = data[0] + 1
        first = data[i]
        digits, kind = data[i + 2], data[i + 3]
        i += 4
        number = "".join("%X%X" % (b & 0xF, b >> 4) for b in data[i:i + (digits + 1) // 2])[:digits]
        number = ("+" if kind == 0x91 else "") + number
        i += (digits + 1) // 2 + 1
        dcs = data[i]
        i += 1 + {0: 0, 2: 1}.get((first >> 3) & 3, 7)
        length, ud = data[i], data[i + 1:]
        header = ud[1:1 + ud[0]] if first & 0x40 else b""
        skip = len(header) + 1 if header else 0
        if dcs & 0x0C == 8:
            text = ud[skip:length].decode("utf-16-be")
        else:
            text = "".join(GSM[s] for s in septets(ud, length, (skip * 8 + 6) // 7))
        self.reference = (self.reference + 1) % 256
        if len(header) >= 5 and header[0] == 0:
            key = (number, header[2])
            self.parts.setdefault(key, {})[header[4]] = text
            if len(self.parts[key]) < header[3]:
                return
            text = "".join(t for _, t in sorted(self.parts.pop(key).items()))
        with open(self.log, "a", encoding="utf-8") as f:
            f.write(json.dumps({"to": number, "text": text}, ensure_ascii=False) + "\n")

    # Commands ---------------------------------------------------------------------------
    def command(self, line):
        """The reply to one AT command line, or None for a PDU prompt."""
        up = line.upper()
        if up == "AT+CIMI":
            return "602030123456789\r\n\r\nOK"
        if up == "AT+CGSN":
            return self.imei + "\r\n\r\nOK"
        if up == "AT+CSQ":
            return "+CSQ: 20,99\r\n\r\nOK"
        if up.startswith("AT+CMGF="):
            self.pdu_mode = up.endswith("0")
            return "OK"
        if re.fullmatch(r"AT(\+CFUN.*|\+CNMI.*|\+CLIP.*|E1|\^SYSCFG.*|)", up):
            return "OK"
        m = re.fullmatch(r'AT\+CPMS="(SM|ME)".*', up)
        if m:
            self.store = m.group(1)
            return self.cpms() + "\r\n\r\nOK"
        m = re.fullmatch(r"AT\+CMGR=(\d+)", up)
        if m:
            n = int(m.group(1))
            slot = self.stores[self.store][n] if n < SLOTS else None
            if not slot:
                return "OK"
            reply = '+CMGR: "%s","%s",,"%s"\r\n%s\r\n\r\nOK' % tuple(slot)
            slot[0] = "REC READ"
            return reply
        m = re.fullmatch(r"AT\+CMGD=(\d+)", up)
        if m:
            n = int(m.group(1))
            if n >= SLOTS:
                return "+CMS ERROR: 321"
            self.stores[self.store][n] = None
            return "OK"
        if up == "AT+CUSD=2":
            self.pending_transfer = None
            return "OK"
        m = re.fullmatch(r'AT\+CUSD=1,"([^"]*)"(,\d+)?', line, re.I)
        if m:
            answer = self.ussd(m.group(1))
            if answer is None:
                return "OK\r\n\r\n+CUSD: 4"
            return 'OK\r\n\r\n+CUSD: %d,"%s",72' % (answer[0], ucs2(answer[1]))
        if re.fullmatch(r"AT\+CMGS=\d+", up) and self.pdu_mode:
            return None
        return "ERROR"


def main():
    parser = argparse.ArgumentParser(description=__doc__)
    parser.add_argument("--imei", default="353000000000001")
    parser.add_argument("--password", default="1234", help="the SIM's service password")
    parser.add_argument("--balance", type=float, default=500.0, help="the opening balance")
    parser.add_argument("--log", default=os.path.join(os.path.dirname(os.path.abspath(__file__)), "modem-sms.log"),
                        help="where each SMS sent is recorded")
    modem = Modem(parser.parse_args())
    master, slave = os.openpty()
    tty.setraw(slave)
    print(os.ttyname(slave), flush=True)
    pending, pdu = b"", None
    while True:
        select.select([master], [], [])
        try:
            pending += os.read(master, 4096)
        except OSError:
            time.sleep(0.05)
            continue
        while True:
            if pdu is not None:
                if b"\x1a" not in pending:
                    break
                body, pending = pending.split(b"\x1a", 1)
                pdu = None
                if modem.balance <= 0:
                    os.write(master, b"\r\n+CMS ERROR: 500\r\n")
                    continue
                modem.submit(body.decode("ascii").strip())
                os.write(master, ("\r\n+CMGS: %d\r\n\r\nOK\r\n" % modem.reference).encode())
                continue
            if b"\r" not in pending:
                break
            line, pending = pending.split(b"\r", 1)
            line = line.decode("ascii", "replace").strip()
            if not line:
                continue
            reply = modem.command(line)
            if reply is None:
                pdu = True
                os.write(master, b"\r\n> ")
            else:
                os.write(master, ("\r\n" + reply + "\r\n").encode("ascii"))


if __name__ == "__main__":
    main()
