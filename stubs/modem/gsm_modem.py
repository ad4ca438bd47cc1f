#!/usr/bin/env python3
"""Stand-in for a GSM modem on a serial port (the device 004_Modem's MyCserial talks to).

It opens a pseudo-terminal, links its slave side to --link and answers the AT commands MyCserial
sends (3GPP TS 27.005/27.007, PDU mode, V1 framing, echo on): AT, ATE0/1, AT+WAC, AT+CPIN?/=,
ATI3, AT+CSCA?, AT+CMGF=0, AT+CREG, AT+CMEE, AT+CNMI, AT+CPMS, AT+CSQ, AT+CMGL, AT+CMGD and
AT+CMGS (with the "> " prompt and a check of the length against the PDU: +CMS ERROR: 304).

Every SMS-SUBMIT it is sent is decoded and appended to --sent as one JSON line: destination, text
of the PDU, concatenation header if any, and "message", the whole text once all parts are in.
Incoming SMS (kept as SMS-DELIVER PDUs in the "ME" store that AT+CMGL lists) come from files
dropped into --inbox (write them elsewhere and rename them in; each file is taken and deleted):
  *.json        {"sender": "+49170...", "text": "...", "time": "2024-03-15 14:30:45"} (time optional)
  hex only      one SMS-DELIVER PDU (with or without SCA length octet 00/SCA), as +CMGL lists it
  other         first line the sender, the rest the text; time stamp = now
--handset NUMBER passes the text of each SMS sent to NUMBER to stubs/handset/handset.py
(Handset(NUMBER).sms(text), one object for the process) and stores each reply as an SMS from
NUMBER. Numbers match when their digits, without leading zeros, are equal or one ends with the
other (so +491701234567, 00491701234567 and 01701234567 are the same number).

Mono's SerialPort needs stubs/ptyshim (LD_PRELOAD) to open the pty.
"""
import argparse, datetime, json, os, queue, select, signal, sys, threading, time, tty

GSM = ("@£$¥èéùìòÇ\nØø\rÅåΔ_ΦΓΛΩΠΨΣΘΞ\x1bÆæßÉ !\"#¤%&'()*+,-./0123456789:;<=>?"
       "¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§¿abcdefghijklmnopqrstuvwxyzäöñüà")
GSM_EXT = {0x0A: "\f", 0x14: "^", 0x28: "{", 0x29: "}", 0x2F: "\\", 0x3C: "[", 0x3D: "~",
           0x3E: "]", 0x40: "|", 0x65: "€"}
GSM_EXT_REV = {v: k for k, v in GSM_EXT.items()}


def to_septets(text):
    out = []
    for c in text:
        if c in GSM_EXT_REV and c != "\f":
            out += [0x1B, GSM_EXT_REV[c]]
        elif c in GSM and c != "\x1b":
            out.append(GSM.index(c))
        else:
            out.append(0x3F)
    return out


def pack(septets, fill=0):
    acc, n, out = 0, fill, bytearray()
    for s in septets:
        acc |= s << n
        n += 7
        while n >= 8:
            out.append(acc & 0xFF)
            acc >>= 8
            n -= 8
    if n > 0:
        out.append(acc & 0xFF)
    return bytes(out)


def unpack(data, first_bit, count):
    out = []
    for i in range(count):
        bit = first_bit + 7 * i
        if bit + 7 > len(data) * 8:
            break
        v = data[bit // 8] | (data[bit // 8 + 1] << 8 if bit // 8 + 1 < len(data) else 0)
        out.append((v >> (bit % 8)) & 0x7F)
    return out


def septets_to_text(septets):
    out, esc = [], False
    for s in septets:
        if esc:
            out.append(GSM_EXT.get(s, " "))
            esc = False
        elif s == 0x1B:
            esc = True
        else:
            out.append(GSM[s])
    return "".join(out)


def bcd(data):
    return "".join("%X%X" % (b & 0xF, b >> 4) for b in data)


def address(number):
    """TP address field: digit count, TOA (91 with '+', else 81), swapped BCD."""
    digits = "".join(c for c in number if c.isdigit())
    toa = 0x91 if number.strip().startswith("+") else 0x81
    padded = digits + ("F" if len(digits) % 2 else "")
    return bytes([len(digits), toa]) + bytes.fromhex("".join(padded[i + 1] + padded[i] for i in range(0, len(padded), 2)))


def decode_address(data, p):
    """Returns (number, next position) for the TP address at data[p]."""
    n, toa = data[p], data[p + 1]
    raw = data[p + 2:p + 2 + (n + 1) // 2]
    if toa & 0x70 == 0x50:
        return septets_to_text(unpack(raw, 0, n * 4 // 7)), p + 2 + (n + 1) // 2
    return ("+" if toa & 0x70 == 0x10 else "") + bcd(raw)[:n], p + 2 + (n + 1) // 2


def decode_user_data(dcs, udhi, udl, ud):
    """(text, concat (ref, total, seq) or None) of TP-UD, after its header."""
    hdr_len = ud[0] + 1 if udhi and ud else 0
    concat, i = None, 1
    while i + 1 < hdr_len:
        iei, ln = ud[i], ud[i + 1]
        if iei == 0 and ln == 3:
            concat = (ud[i + 2], ud[i + 3], ud[i + 4])
        elif iei == 8 and ln == 4:
            concat = ((ud[i + 2] << 8) | ud[i + 3], ud[i + 4], ud[i + 5])
        i += 2 + ln
    seven_bit = (dcs & 0xCC) == 0 or (dcs & 0xF4) == 0xF0
    if seven_bit:
        skip = (hdr_len * 8 + 6) // 7
        return septets_to_text(unpack(ud, skip * 7, udl - skip)), concat
    body = ud[hdr_len:udl]
    if (dcs & 0x0C) == 0x08 or (dcs & 0xCC) == 0x08:
        return body.decode("utf-16-be", "replace"), concat
    return body.decode("latin-1"), concat


def decode_submit(pdu):
    """SCA + SMS-SUBMIT TPDU -> dict (TS 23.040 9.2.2.2)."""
    data = bytes.fromhex(pdu)
    p = data[0] + 1
    smsc = ""
    if data[0]:
        smsc = ("+" if data[1] == 0x91 else "") + bcd(data[2:p]).rstrip("F")
    fo = data[p]
    if fo & 3 != 1:
        raise ValueError("not an SMS-SUBMIT")
    dest, p = decode_address(data, p + 2)
    dcs = data[p + 1]
    p += 2 + {0: 0, 2: 1}.get((fo >> 3) & 3, 7)
    udl = data[p]
    text, concat = decode_user_data(dcs, fo & 0x40, udl, data[p + 1:])
    return {"smsc": smsc, "destination": dest, "dcs": dcs, "status_report": bool(fo & 0x20),
            "text": text, "concat": concat}


def scts(t):
    off = t.utcoffset() or datetime.timedelta(0)
    q = int(abs(off.total_seconds()) // 900)
    tz = ((q % 10) << 4) | (q // 10) | (0x08 if off.total_seconds() < 0 else 0)
    digits = t.strftime("%y%m%d%H%M%S")
    return bytes.fromhex("".join(digits[i + 1] + digits[i] for i in range(0, 12, 2))) + bytes([tz])


def deliver_pdus(smsc, sender, text, when, ref):
    """SMS-DELIVER PDUs (SCA included) for a text: 7-bit if it fits the GSM alphabet, else UCS2;
    more than one part (8-bit reference header) when it is too long for one."""
    sca = address(smsc)[1:] if any(c.isdigit() for c in smsc) else b""
    sca = bytes([len(sca)]) + sca
    if sender.strip() and not any(c.isdigit() for c in sender):
        name = to_septets(sender[:11])
        oa = bytes([(len(name) * 7 + 3) // 4, 0xD0]) + pack(name)
    else:
        oa = address(sender)
    ucs2 = septets_to_text(to_septets(text)) != text
    if ucs2:
        chunks = [text[i:i + 67] for i in range(0, len(text), 67)] if len(text) > 70 else [text]
    else:
        sep = to_septets(text)
        chunks, start = [], 0
        limit = 160 if len(sep) <= 160 else 153
        while start < len(sep) or not chunks:
            n = min(limit, len(sep) - start)
            if start + n < len(sep) and sep[start + n - 1] == 0x1B:
                n -= 1
            chunks.append(sep[start:start + n])
            start += n
    pdus = []
    for i, chunk in enumerate(chunks):
        multi = len(chunks) > 1
        udh = bytes([5, 0, 3, ref & 0xFF, len(chunks), i + 1]) if multi else b""
        if ucs2:
            body = udh + chunk.encode("utf-16-be")
            udl = len(body)
        else:
            body = udh + pack(chunk, 1 if multi else 0)
            udl = len(chunk) + (7 if multi else 0)
        fo = 0x04 | (0x40 if multi else 0)
        tpdu = bytes([fo]) + oa + bytes([0, 0x08 if ucs2 else 0]) + scts(when) + bytes([udl]) + body
        pdus.append((sca + tpdu).hex().upper())
    return pdus


def same_number(a, b):
    a = "".join(c for c in a if c.isdigit()).lstrip("0")
    b = "".join(c for c in b if c.isdigit()).lstrip("0")
    return bool(a and b) and (a.endswith(b) or b.endswith(a))


class Modem:
    def __init__(self, args):
        self.args = args
        self.echo = True
        self.pin_ok = args.pin is None
        self.smsc = args.smsc
        self.store = {}          # index -> [stat, pdu]; stat 0 unread, 1 read
        self.lock = threading.Lock()
        self.mr = 0
        self.ref = 0
        self.parts = {}          # (destination, ref) -> {seq: text}
        self.cmgs = None         # expected TPDU length while reading a PDU after "> "
        self.buf = ""
        self.handset = None
        self.handset_queue = queue.Queue()
        if args.handset:
            sys.path.insert(0, os.path.join(os.path.dirname(os.path.abspath(__file__)), "..", "handset"))
            from handset import Handset
            self.handset = Handset(args.handset)
            threading.Thread(target=self.handset_worker, daemon=True).start()
        if args.inbox:
            os.makedirs(args.inbox, exist_ok=True)
        self.master, self.slave = os.openpty()
        tty.setraw(self.slave)   # no echo and no CR/LF translation by the tty itself
        if os.path.lexists(args.link):
            os.unlink(args.link)
        os.symlink(os.ttyname(self.slave), args.link)

    def log(self, msg):
        if self.args.verbose:
            print(msg, file=sys.stderr, flush=True)

    def write(self, text):
        self.log("<< %r" % text)
        os.write(self.master, text.encode("latin-1"))

    def store_sms(self, pdus):
        with self.lock:
            for pdu in pdus:
                free = [i for i in range(1, self.args.store_size + 1) if i not in self.store]
                if not free:
                    self.log("store full, SMS dropped")
                    return
                self.store[free[0]] = [0, pdu]

    def deliver(self, sender, text, when=None):
        when = when or datetime.datetime.now().astimezone()
        self.ref = (self.ref + 1) % 256
        self.store_sms(deliver_pdus(self.smsc, sender, text, when, self.ref))

    def handset_worker(self):
        while True:
            text = self.handset_queue.get()
            for reply in self.handset.sms(text) or []:
                self.deliver(self.args.handset, reply)

    def poll_inbox(self):
        folder = self.args.inbox
        if not folder or not os.path.isdir(folder):
            return
        for name in sorted(os.listdir(folder)):
            path = os.path.join(folder, name)
            if name.startswith(".") or name.endswith(".tmp") or not os.path.isfile(path):
                continue
            with open(path, encoding="utf-8") as f:
                content = f.read()
            os.unlink(path)
            body = content.strip()
            if name.endswith(".json"):
                d = json.loads(content)
                when = None
                if d.get("time"):
                    when = datetime.datetime.strptime(d["time"], "%Y-%m-%d %H:%M:%S").astimezone()
                self.deliver(d["sender"], d["text"], when)
            elif body and all(c in "0123456789abcdefABCDEF" for c in body) and len(body) % 2 == 0:
                self.store_sms([body.upper()])
            else:
                sender, _, text = content.partition("\n")
                self.deliver(sender.strip(), text.rstrip("\r\n"))

    def sent(self, pdu):
        d = decode_submit(pdu)
        message = d["text"]
        if d["concat"]:
            ref, total, seq = d["concat"]
            key = ("".join(c for c in d["destination"] if c.isdigit()), ref)
            got = self.parts.setdefault(key, {})
            got[seq] = d["text"]
            message = None
            if len(got) == total:
                message = "".join(got[i] for i in sorted(got))
                del self.parts[key]
        d.update(pdu=pdu, message=message, time=datetime.datetime.now().isoformat(timespec="seconds"))
        if self.args.sent:
            with open(self.args.sent, "a", encoding="utf-8") as f:
                f.write(json.dumps(d, ensure_ascii=False) + "\n")
        self.log("sent %s" % json.dumps(d, ensure_ascii=False))
        if message is not None and self.handset and same_number(d["destination"], self.args.handset):
            self.handset_queue.put(message)

    def pdu_input(self, ch):
        """Collects the PDU after the prompt; ^Z sends it, ESC cancels."""
        if ch == "\x1b":
            self.cmgs, self.buf = None, ""
            return "\r\nOK\r\n"
        if ch != "\x1a":
            if ch not in "\r\n":
                self.buf += ch
            return ""
        pdu, n = self.buf.strip().upper(), self.cmgs
        self.cmgs, self.buf = None, ""
        try:
            data = bytes.fromhex(pdu)
            if len(data) - 1 - data[0] != n:
                return "\r\n+CMS ERROR: 304\r\n"
            self.sent(pdu)
        except (ValueError, IndexError):
            return "\r\n+CMS ERROR: 304\r\n"
        self.mr = (self.mr + 1) % 256
        return "\r\n+CMGS: %d\r\n\r\nOK\r\n" % self.mr

    def command(self, line):
        """One command line (without CR) -> the reply, framed."""
        cmd = line.strip()
        up = cmd.upper()
        ok = "\r\nOK\r\n"
        if not up.startswith("AT"):
            return "" if not up else "\r\nERROR\r\n"
        body = up[2:]
        if body in ("", "Z", "&F", "+WAC"):
            return ok
        if body in ("E0", "E1", "E"):
            self.echo = body == "E1"
            return ok
        if body == "I3" or body == "I":
            return "\r\nStand-in GSM modem (stubs/modem)\r\n" + ok
        if body == "+CPIN?":
            return "\r\n+CPIN: %s\r\n" % ("READY" if self.pin_ok else "SIM PIN") + ok
        if body.startswith("+CPIN="):
            if self.pin_ok:
                return "\r\n+CME ERROR: 3\r\n"
            if cmd[8:].strip().strip('"') == self.args.pin:
                self.pin_ok = True
                return ok
            return "\r\n+CME ERROR: 16\r\n"
        if not self.pin_ok and body.startswith(("+CSCA", "+CMG", "+CPMS", "+CSQ")):
            return "\r\n+CMS ERROR: 311\r\n"
        if body == "+CSCA?":
            return '\r\n+CSCA: "%s",%d\r\n' % (self.smsc, 145 if self.smsc.startswith("+") else 129) + ok
        if body == "+CMGF=0":
            return ok
        if body.startswith(("+CREG=", "+CMEE=", "+CNMI=")):
            return ok
        if body.startswith("+CPMS="):
            with self.lock:
                used = len(self.store)
            return "\r\n+CPMS: %d,%d,%d,%d,%d,%d\r\n" % ((used, self.args.store_size) * 3) + ok
        if body == "+CSQ":
            return "\r\n+CSQ: %d,99\r\n" % self.args.rssi + ok
        if body.startswith("+CMGL="):
            want = int(body[6:] or 4)
            out = ""
            with self.lock:
                for i in sorted(self.store):
                    stat, pdu = self.store[i]
                    if want == 4 or want == stat:
                        out += "\r\n+CMGL: %d,%d,,%d\r\n%s" % (i, stat, len(pdu) // 2 - 1 - int(pdu[:2], 16), pdu)
                        self.store[i][0] = 1
            return out + ("\r\n" if out else "") + ok
        if body.startswith("+CMGD="):
            index, _, flag = body[6:].partition(",")
            flag = int(flag or 0)
            with self.lock:
                for i in list(self.store):
                    if (flag == 0 and i == int(index)) or flag == 4 or (flag in (1, 2, 3) and self.store[i][0] == 1):
                        del self.store[i]
            return ok
        if body.startswith("+CMGS="):
            self.cmgs = int(body[6:])
            return "\r\n> "
        return "\r\nERROR\r\n"

    def run(self):
        line = ""
        while True:
            r, _, _ = select.select([self.master], [], [], 0.2)
            self.poll_inbox()
            if not r:
                continue
            data = os.read(self.master, 4096).decode("latin-1")
            self.log(">> %r" % data)
            for ch in data:
                if self.cmgs is not None:
                    reply = self.pdu_input(ch)
                    if reply:
                        self.write(reply)
                elif ch == "\r":
                    echo = line + "\r" if self.echo else ""
                    reply = self.command(line)
                    line = ""
                    if echo or reply:
                        self.write(echo + reply)
                elif ch != "\n":
                    line += ch


def main():
    ap = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    ap.add_argument("--link", required=True, help="path of the symlink to the pty (type this into the COM port box)")
    ap.add_argument("--pin", help="SIM PIN the modem asks for (default: no PIN)")
    ap.add_argument("--smsc", default="+491710760000", help="service centre number for +CSCA")
    ap.add_argument("--rssi", type=int, default=17, help="signal value for +CSQ")
    ap.add_argument("--sent", help="jsonl file each sent SMS is appended to")
    ap.add_argument("--inbox", help="folder incoming SMS files are dropped into")
    ap.add_argument("--handset", metavar="NUMBER", help="pass SMS sent to NUMBER to stubs/handset/handset.py")
    ap.add_argument("--store-size", type=int, default=50)
    ap.add_argument("-v", "--verbose", action="store_true", help="log the dialogue to stderr")
    args = ap.parse_args()
    modem = Modem(args)
    signal.signal(signal.SIGTERM, lambda *a: sys.exit(0))
    try:
        print("modem on %s -> %s" % (args.link, os.ttyname(modem.slave)), flush=True)
        modem.run()
    except KeyboardInterrupt:
        pass
    finally:
        if os.path.islink(args.link):
            os.unlink(args.link)


if __name__ == "__main__":
    main()
