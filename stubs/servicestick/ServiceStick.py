#!/usr/bin/env python3
"""Stand-in for the Service Stick driver (ServiceStick.exe), the host program of the USB ISM radio
stick through which HandsetConfig configures handsets in radio range (ISMConfig.vb).

Command line as HandsetConfig starts the driver (MainForm.20.vb StartServiceStickExe):
    ServiceStick.py [-c COMn] [--host 127.0.0.1] [--port 8080]
and, for the stand-in: --handset SERIAL[:FWDATE[:RSSI[:HWREV]]] (repeatable; one handset 30010001
by default), --password PW (the handsets' access password at start), --step SECONDS (radio time per
command line), --state FILE (keep the handsets' blocks in a JSON file).

HTTP (base "http://" + ISMStickIP):
  GET  /UpdateHandsets            one "<!-- Handset: serial rssi hwrev fwhash fwdate -->" per handset
  POST /UpdateHandsetsConfig      multipart fields handset, configSMS (CRLF-joined command lists):
                                  starts a job that sends the lines one by one to that handset
  POST /UpdateHandsetsReadConfig  multipart field handset: the job's news, CRLF-separated: the
                                  handset's reply lines not yet fetched, then "progress=<0..100>" and
                                  "state=JOB_…" (JOB_QUEUED, JOB_RUNNING; finally JOB_SUCCESS,
                                  JOB_FAIL (handset not in range) or JOB_INVALID (no command in the
                                  job) with progress=100, given once; then JOB_NONE)
  GET  /                          the stick's page: the handsets in range and their last job
The handsets behave like the SMS stand-in's handset (stubs/handset/handset.py, shared code).
"""

import argparse
import email.parser
import email.policy
import html
import os
import sys
import threading
import time
import urllib.parse
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

sys.path.insert(0, os.path.join(os.path.dirname(os.path.abspath(__file__)), "..", "handset"))
from handset import Handset  # noqa: E402


class Job:
    """One configuration job for one handset: the command lines and what came back."""

    def __init__(self, lines):
        self.lines = lines
        self.done = 0
        self.replies = []
        self.state = "JOB_QUEUED"
        self.final = False


class Stick:
    def __init__(self, handsets, com, step):
        self.handsets = handsets          # serial -> (Handset, rssi, hwrev)
        self.com = com
        self.step = step
        self.jobs = {}                    # serial -> Job
        self.last = {}                    # serial -> last final state
        self.lock = threading.Lock()

    def start_job(self, serial, config):
        lines = [line for line in config.replace("\r\n", "\n").replace("\r", "\n").split("\n") if ";" in line]
        job = Job(lines)
        with self.lock:
            old = self.jobs.get(serial)
            if old and not old.final:
                old.state = "JOB_INVALID"
                old.final = True
            self.jobs[serial] = job
        threading.Thread(target=self._run, args=(serial, job), daemon=True).start()

    def _run(self, serial, job):
        time.sleep(self.step)
        entry = self.handsets.get(serial)
        if not job.lines or entry is None:
            with self.lock:
                if not job.final:
                    job.state, job.final = ("JOB_INVALID" if not job.lines else "JOB_FAIL"), True
            return
        for line in job.lines:
            with self.lock:
                if job.final:
                    return
                job.state = "JOB_RUNNING"
            replies = entry[0].ism(line)
            time.sleep(self.step)
            with self.lock:
                job.replies.extend(replies)
                job.done += 1
        with self.lock:
            if not job.final:
                job.state, job.final = "JOB_SUCCESS", True

    def news(self, serial):
        """Lines for a poll: the replies not yet fetched, then progress= and state=."""
        with self.lock:
            job = self.jobs.get(serial)
            if job is None:
                return ["progress=0", "state=JOB_NONE"]
            lines, job.replies = job.replies, []
            if job.final:
                progress = 100
                self.last[serial] = job.state
                del self.jobs[serial]
            else:
                progress = min(99, job.done * 100 // max(1, len(job.lines)))
            return lines + [f"progress={progress}", f"state={job.state}"]

    def handset_markers(self):
        out = []
        for serial, (handset, rssi, hwrev) in self.handsets.items():
            out.append(f"<!-- Handset: {serial} {rssi} {hwrev} {handset.firmware_hash} {handset.firmware_date} -->")
        return out


def form_fields(handler, body):
    """The fields of a multipart/form-data (or urlencoded) POST body, names without quotes."""
    ctype = handler.headers.get("Content-Type", "")
    if ctype.startswith("multipart/"):
        msg = email.parser.BytesParser(policy=email.policy.HTTP).parsebytes(
            b"Content-Type: " + ctype.encode("latin-1") + b"\r\n\r\n" + body)
        fields = {}
        for part in msg.iter_parts():
            name = (part.get_param("name", header="content-disposition") or "").strip('"')
            data = part.get_payload(decode=True) or b""
            fields[name] = data.decode(part.get_content_charset() or "utf-8", "replace")
        return fields
    return {k: v[0] for k, v in urllib.parse.parse_qs(body.decode("utf-8", "replace")).items()}


def make_handler(stick):
    class Handler(BaseHTTPRequestHandler):
        protocol_version = "HTTP/1.1"

        def send(self, text, ctype="text/plain", status=200):
            data = text.encode("utf-8")
            self.send_response(status)
            self.send_header("Content-Type", f"{ctype}; charset=utf-8")
            self.send_header("Content-Length", str(len(data)))
            self.end_headers()
            self.wfile.write(data)

        def do_GET(self):
            path = urllib.parse.urlparse(self.path).path
            if path == "/UpdateHandsets":
                self.send("<html><body>\r\n" + "\r\n".join(stick.handset_markers()) + "\r\n</body></html>\r\n", "text/html")
            elif path in ("/", "/index.html"):
                self.send(page(stick), "text/html")
            else:
                self.send("not found\r\n", status=404)

        def do_POST(self):
            path = urllib.parse.urlparse(self.path).path
            body = self.rfile.read(int(self.headers.get("Content-Length") or 0))
            fields = form_fields(self, body)
            serial = fields.get("handset", "").strip()
            if path == "/UpdateHandsetsConfig" and serial:
                stick.start_job(serial, fields.get("configSMS", ""))
                self.send("OK\r\n")
            elif path == "/UpdateHandsetsReadConfig" and serial:
                self.send("\r\n".join(stick.news(serial)) + "\r\n")
            else:
                self.send("bad request\r\n", status=400)

        def log_message(self, fmt, *args):
            sys.stderr.write("ServiceStick: " + (fmt % args) + "\n")

    return Handler


def page(stick):
    rows = []
    for serial, (handset, rssi, hwrev) in stick.handsets.items():
        date = time.strftime("%Y-%m-%d %H:%M", time.gmtime(int(handset.firmware_date)))
        with stick.lock:
            job = stick.jobs.get(serial)
            state = f"{job.state} ({job.done}/{len(job.lines)})" if job else stick.last.get(serial, "-")
        rows.append("<tr>" + "".join(f"<td>{html.escape(str(v))}</td>" for v in
                                     (serial, rssi, hwrev, handset.firmware_hash, date, state)) + "</tr>")
    return ("<html><head><title>Service Stick</title></head><body>\r\n"
            f"<h1>Service Stick</h1><p>Port {html.escape(stick.com or '-')}</p>\r\n"
            "<table border=\"1\"><tr><th>Serial number</th><th>RSSI</th><th>HW rev.</th>"
            "<th>Firmware hash</th><th>Firmware date (UTC)</th><th>Last job</th></tr>\r\n"
            + "\r\n".join(rows) + "\r\n</table></body></html>\r\n")


def main(argv):
    parser = argparse.ArgumentParser(description="Stand-in Service Stick driver (HTTP server).")
    parser.add_argument("-c", dest="com", default="", help="COM port of the stick (shown only)")
    parser.add_argument("--host", default="127.0.0.1")
    parser.add_argument("--port", type=int, default=8080)
    parser.add_argument("--handset", action="append", default=[],
                        help="SERIAL[:FWDATE[:RSSI[:HWREV]]] of a handset in range (repeatable)")
    parser.add_argument("--password", default="ABCDE", help="access password of the handsets at start")
    parser.add_argument("--step", type=float, default=0.2, help="seconds of radio time per command line")
    parser.add_argument("--state", help="JSON file keeping the handsets' blocks")
    args = parser.parse_args(argv)
    handsets = {}
    for spec in args.handset or ["30010001"]:
        serial, fwdate, rssi, hwrev = (spec.split(":") + ["", "", "", ""])[:4]
        handsets[serial] = (Handset("", args.password, serial=serial, firmware_date=fwdate or 1556193397,
                                    state_file=args.state), rssi or "-60", hwrev or "2")
    stick = Stick(handsets, args.com, args.step)
    server = ThreadingHTTPServer((args.host, args.port), make_handler(stick))
    server.daemon_threads = True
    sys.stderr.write(f"ServiceStick: listening on http://{args.host}:{args.port}/ ({', '.join(handsets)})\n")
    try:
        server.serve_forever()
    except KeyboardInterrupt:
        pass


if __name__ == "__main__":
    main(sys.argv[1:])
