#!/usr/bin/env python3
"""Stand-in for Microsoft SQL Server (and, with --browser, the SQL Server Browser service) as
HandsetImport reaches it through System.Data.SqlClient: a small TDS 7.4 server on 127.0.0.1.

It answers PRELOGIN with "encryption not supported", takes a LOGIN7 with the SQL login given on
the command line (anything else is refused with error 18456, an unknown database with 4060),
runs SQL batches on SQLite (one file <data>/<database>.sqlite per database) and returns their
result sets and row counts, and answers the sp_databases procedure (RPC by name). Each database
named with --database is created from the T-SQL script that ships with HandsetImport
(003_HandsetImport/src/Database.sql) when its file does not exist yet.

    python3 stubs/tds/tds_server.py --user sa --password secret --database DCC [--port 14330] [--browser]

Then the server box of HandsetImport takes "127.0.0.1,14330", or ".\\SQLEXPRESS" with --browser
(which answers the instance query on UDP 127.0.0.1:1434; binding that port needs root).
"""
import argparse
import os
import re
import socket
import socketserver
import sqlite3
import struct
import threading

SCRIPT = os.path.join(os.path.dirname(os.path.abspath(__file__)), "..", "..", "003_HandsetImport", "src", "Database.sql")
COLLATION = b"\x09\x04\xd0\x00\x34"  # Latin1_General_CI_AS
opts = None


def translate(sql):
    """Turns T-SQL into SQLite where the two differ for the statements HandsetImport sends."""
    sql = re.sub(r"(\[dbo\]|\bdbo)\s*\.\s*", "", sql, flags=re.I)
    return re.sub(r"\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)", "INTEGER", sql, flags=re.I)


def split_batch(sql):
    """Splits a batch into statements: at a top-level ';', and at a top-level SELECT, INSERT,
    UPDATE or DELETE that follows a VALUES list (T-SQL needs no separator there)."""
    statements, start, depth, i, seen_values = [], 0, 0, 0, False
    while i < len(sql):
        c = sql[i]
        if c == "'":
            i = sql.find("'", i + 1)
            while i != -1 and sql[i + 1:i + 2] == "'":
                i = sql.find("'", i + 2)
            i = len(sql) if i == -1 else i + 1
            continue
        if c == "[":
            i = sql.find("]", i) + 1 or len(sql)
            continue
        if c == "-" and sql.startswith("--", i):
            i = sql.find("\n", i) + 1 or len(sql)
            continue
        if c == "(":
            depth += 1
        elif c == ")":
            depth -= 1
        elif c == ";" and depth == 0:
            statements.append(sql[start:i])
            start, seen_values = i + 1, False
        elif c.isalpha() and (i == 0 or not (sql[i - 1].isalnum() or sql[i - 1] == "_")):
            word = re.match(r"\w+", sql[i:]).group(0)
            if depth == 0 and word.upper() == "VALUES":
                seen_values = True
            elif depth == 0 and seen_values and word.upper() in ("SELECT", "INSERT", "UPDATE", "DELETE"):
                statements.append(sql[start:i])
                start, seen_values = i, False
            i += len(word)
            continue
        i += 1
    statements.append(sql[start:])
    return [s.strip() for s in statements if s.strip() and s.strip().upper() != "GO"]


def db_path(name):
    return os.path.join(opts.data, name + ".sqlite")


def create_database(name):
    if os.path.exists(db_path(name)):
        return
    with open(SCRIPT, encoding="utf-8-sig") as f:
        script = f.read()
    con = sqlite3.connect(db_path(name))
    for statement in split_batch(translate(script)):
        con.execute(statement)
    con.commit()
    con.close()


# ---- TDS tokens -------------------------------------------------------------------------

def us(s):  # US_VARCHAR
    return struct.pack("<H", len(s)) + s.encode("utf-16-le")


def b(s):  # B_VARCHAR
    return struct.pack("<B", len(s)) + s.encode("utf-16-le")


def envchange(kind, new, old):
    body = bytes([kind]) + new + old
    return b"\xe3" + struct.pack("<H", len(body)) + body


def error(number, message, state=1, severity=16):
    body = struct.pack("<iBB", number, state, severity) + us(message) + b("tds-stand-in") + b("") + struct.pack("<i", 1)
    return b"\xaa" + struct.pack("<H", len(body)) + body


def done(status=0, curcmd=0, rows=0, token=0xFD):
    return struct.pack("<BHHQ", token, status, curcmd, rows)


def result_set(names, rows):
    """COLMETADATA and ROW tokens; a column is bigint, float or nvarchar after its values."""
    kinds = []
    for c in range(len(names)):
        values = [r[c] for r in rows if r[c] is not None]
        if values and all(isinstance(v, int) for v in values):
            kinds.append("i")
        elif values and all(isinstance(v, (int, float)) for v in values):
            kinds.append("f")
        else:
            kinds.append("s")
    out = b"\x81" + struct.pack("<H", len(names))
    for name, kind in zip(names, kinds):
        out += struct.pack("<IH", 0, 1)  # user type, nullable
        out += {"i": b"\x26\x08", "f": b"\x6d\x08", "s": b"\xe7" + struct.pack("<H", 8000) + COLLATION}[kind]
        out += b(name)
    for row in rows:
        out += b"\xd1"
        for value, kind in zip(row, kinds):
            if kind == "s":
                if value is None:
                    out += b"\xff\xff"
                else:
                    data = (value.hex() if isinstance(value, bytes) else str(value)).encode("utf-16-le")
                    out += struct.pack("<H", len(data)) + data
            elif value is None:
                out += b"\x00"
            else:
                out += b"\x08" + struct.pack("<q" if kind == "i" else "<d", value)
    return out


CURCMD = {"SELECT": 0xC1, "INSERT": 0xC3, "DELETE": 0xC4, "UPDATE": 0xC5}


class Session(socketserver.BaseRequestHandler):

    def read_message(self):
        data, kind = b"", None
        while True:
            header = self.recv_exact(8)
            if header is None:
                return None, None
            kind, status, length = struct.unpack(">BBH", header[:4])
            body = self.recv_exact(length - 8)
            if body is None:
                return None, None
            data += body
            if status & 0x01:
                return kind, data

    def recv_exact(self, n):
        buf = b""
        while len(buf) < n:
            chunk = self.request.recv(n - len(buf))
            if not chunk:
                return None
            buf += chunk
        return buf

    def send(self, payload, kind=0x04):
        size, packet = 8000 - 8, 1
        for i in range(0, max(len(payload), 1), size):
            part = payload[i:i + size]
            last = i + size >= len(payload)
            self.request.sendall(struct.pack(">BBHHBB", kind, 1 if last else 0, len(part) + 8, 0, packet % 256, 0) + part)
            packet += 1

    def handle(self):
        self.db = None
        while True:
            kind, data = self.read_message()
            if kind is None:
                break
            if kind == 0x12:
                self.send(self.prelogin())
            elif kind == 0x10:
                reply = self.login(data)
                self.send(reply)
                if self.db is None:
                    break
            elif kind == 0x01:
                self.send(self.batch(data[struct.unpack("<I", data[:4])[0]:].decode("utf-16-le")))
            elif kind == 0x03:
                self.send(self.rpc(data[struct.unpack("<I", data[:4])[0]:]))
            elif kind == 0x06:
                self.send(done(0x20))
        if self.db is not None:
            self.db.close()

    def prelogin(self):
        options = [(0x00, bytes([15, 0, 0x07, 0xD0, 0, 0])), (0x01, b"\x02"), (0x02, b"\x00"), (0x03, b""), (0x04, b"\x00")]
        offset, table, body = 5 * len(options) + 1, b"", b""
        for token, value in options:
            table += struct.pack(">BHH", token, offset + len(body), len(value))
            body += value
        return table + b"\xff" + body

    def login(self, data):
        def field(pos):
            off, length = struct.unpack("<HH", data[pos:pos + 4])
            return data[off:off + 2 * length]
        user = field(40).decode("utf-16-le")
        password = bytes(((x ^ 0xA5) << 4 & 0xF0) | ((x ^ 0xA5) >> 4) for x in field(44)).decode("utf-16-le")
        database = field(68).decode("utf-16-le") or "master"
        if user != opts.user or password != opts.password:
            return error(18456, "Login failed for user '%s'." % user, severity=14) + done(0x02)
        if database.lower() != "master" and not os.path.exists(db_path(database)):
            return error(4060, 'Cannot open database "%s" requested by the login. The login failed.' % database, severity=11) + done(0x02)
        self.db = sqlite3.connect(db_path(database) if database.lower() != "master" else ":memory:",
                                  isolation_level=None, timeout=10, check_same_thread=False)
        self.db.execute("PRAGMA foreign_keys = ON")
        ack = struct.pack("<B", 1) + bytes([0x74, 0, 0, 4]) + b("Microsoft SQL Server") + bytes([15, 0, 0x07, 0xD0])
        return (envchange(1, b(database), b("master")) + envchange(7, bytes([5]) + COLLATION, b"\x00")
                + envchange(4, b("8000"), b("4096")) + b"\xad" + struct.pack("<H", len(ack)) + ack + done())

    def batch(self, sql):
        statements = split_batch(translate(sql))
        out = b""
        for n, statement in enumerate(statements):
            more = 0x01 if n < len(statements) - 1 else 0
            verb = statement.split(None, 1)[0].upper()
            try:
                cursor = self.db.execute(statement)
                if cursor.description:
                    rows = cursor.fetchall()
                    out += result_set([d[0] for d in cursor.description], rows) + done(0x10 | more, 0xC1, len(rows))
                elif verb in CURCMD:
                    out += done(0x10 | more, CURCMD[verb], cursor.rowcount)
                else:
                    out += done(more)
            except sqlite3.Error as e:
                return out + error(50000, "%s (in: %s)" % (e, statement)) + done(0x02)
        return out or done()

    def rpc(self, data):
        length = struct.unpack("<H", data[:2])[0]
        name = data[2:2 + 2 * length].decode("utf-16-le") if length != 0xFFFF else ""
        if name.lower().split(".")[-1] != "sp_databases":
            return error(2812, "Could not find stored procedure '%s'." % name) + done(0x02)
        rows = [("master", 0, None)] + sorted((f[:-7], os.path.getsize(os.path.join(opts.data, f)) // 1024, None)
                                              for f in os.listdir(opts.data) if f.endswith(".sqlite"))
        return (result_set(["DATABASE_NAME", "DATABASE_SIZE", "REMARKS"], rows) + done(0x11, 0xE0, len(rows), 0xFF)
                + b"\x79" + struct.pack("<i", 0) + done(0, 0xE0, 0, 0xFE))


def browser(port):
    """SQL Server Browser: answers the instance query (SSRP) for SQLEXPRESS with the TCP port."""
    udp = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
    udp.bind(("127.0.0.1", 1434))
    while True:
        data, peer = udp.recvfrom(1024)
        if data[:1] in (b"\x03", b"\x04") and data[1:].rstrip(b"\x00").decode("ascii", "replace").upper() == "SQLEXPRESS":
            text = "ServerName;%s;InstanceName;SQLEXPRESS;IsClustered;No;Version;15.0.2000.5;tcp;%d;;" % (socket.gethostname(), port)
            udp.sendto(b"\x05" + struct.pack("<H", len(text)) + text.encode("ascii"), peer)


def main():
    global opts
    parser = argparse.ArgumentParser(description="TDS stand-in for SQL Server on 127.0.0.1")
    parser.add_argument("--port", type=int, default=14330)
    parser.add_argument("--user", default="sa")
    parser.add_argument("--password", required=True)
    parser.add_argument("--data", default="tds-data", help="folder of the .sqlite files")
    parser.add_argument("--database", action="append", default=[], help="database to create from Database.sql")
    parser.add_argument("--browser", action="store_true", help="answer .\\SQLEXPRESS on UDP 1434")
    opts = parser.parse_args()
    os.makedirs(opts.data, exist_ok=True)
    for name in opts.database:
        create_database(name)
    socketserver.ThreadingTCPServer.allow_reuse_address = True
    socketserver.ThreadingTCPServer.daemon_threads = True
    server = socketserver.ThreadingTCPServer(("127.0.0.1", opts.port), Session)
    if opts.browser:
        threading.Thread(target=browser, args=(opts.port,), daemon=True).start()
    print("listening on 127.0.0.1,%d" % opts.port, flush=True)
    server.serve_forever()


if __name__ == "__main__":
    main()
