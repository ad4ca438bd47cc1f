#!/usr/bin/env python3
"""Stand-in for the personal-alarm handset that HandsetConfig configures.

The real device is reached by SMS through a GSM modem, or over ISM radio through the Service
Stick's driver.  This stand-in keeps the configuration blocks it is written and answers the
command texts that HandsetConfig builds (BuildOutSMS.vb, MainForm.5.vb, MainForm.16.vb):

  write   "<pw>;&KX1 f1,f2,...;"   (several commands per text: "<pw>;&MK0 id,name;&MK1 id,name;")
  read    "<pw>;#KX1;#KX2;#KXP 1,;#GIT"
  delete  "<pw>;%KX1;%KX2;..."      (the block goes back to its factory values)

Every write, read and delete is answered with the block as the handset then holds it.  A wrong
password gets no answer.  An empty field in a write leaves the stored value as it is ("%" is the
empty text); fields the handset owns (KX1 time/firmware/serial number, KX5 connection states and
automatic APN, KX8 pressure values, GIT) are filled by the handset itself.

Reply forms (what ParseIncommingKXData reads):
  sms(text) -> list of SMS texts "GXQ;KX1 f1,...;KX2 f1,...;"  (blocks packed into texts of at
               most 160 GSM 7-bit characters; a block that alone is longer goes in a text of its own)
  ism(text) -> list of lines "KX1 f1,...;", one per block; text holds one command list per line
               (CRLF-joined, as MainForm.SendConfigViaISM joins them)

State lives in this process (shared by every Handset made with the same number, or serial number
when there is no number), and optionally in a JSON state file.
"""

import hashlib
import json
import os
import re
import sys
import threading
import time

# Factory values: the defaults of the block classes in MainForm.25.vb, fields in their order
# (which is the order BuildOutSMS writes them).  "own" marks fields the handset fills itself.
_F = lambda *names_defaults: list(names_defaults)

BLOCKS = {
    "KX1": _F(("DeviceName", "Manfred Mustermann"), ("OwnNumber", "+41790000000"), ("SMSC", "%"),
              ("SwitchOnSMS", "0"), ("SwitchOffSMS", "0"), ("VibratorMode", "0"),
              ("SMSBeforeCall", "0"), ("Password", "ABCDE"), ("Time", "", "own"),
              ("Firmware", "", "own"), ("Serialnumber", "", "own")),
    "KX2": _F(("VoiceCallRedKey", "%"), ("VoiceCallGreenKey", "%"), ("VoiceCallBlackKey", "%"),
              ("CallMedlody", "8"), ("SMSDestination1", "%"), ("SMSType", ""), ("ConfigNumber", ""),
              ("SMSAck", "1"), ("VoiceCallAlternativeActive", "1"), ("VoiceCallAlternativeNumber", "%"),
              ("MaxDelayAlternativeCall", "35"), ("MaxDelayForSOSEscalation", "600"),
              ("VoiceCallSpamFilter", "0")),
    "KX3": _F(("SendAlarmSMS", ""), ("TimeLimitPosDownAlarm", "0"), ("TimeLimitNoMotionAlarm", "0"),
              ("TimeLimitTimeAlarm", "0"), ("DurationPreAlarm", "30"), ("NumberSignalTones", "0"),
              ("DelayKeypressResetAlarm", "1"), ("IntervalSensortest", "0"), ("TimeLimitNoService", "10"),
              ("LifeCheckModus", "0"), ("LifeCheckInterval", "288"), ("LifeCheckVoiceCallNumber", ""),
              ("RemoteSwitch", "0"), ("BeaconReceiver", "0"), ("Muting", "0"), ("SMSForward", "0"),
              ("SMSForwardNr1", ""), ("SMSForwardNr2", ""), ("SMSAck", ""), ("SMSAckDelay", "120"),
              ("SMSAckTrials", "3"), ("LifeCheckManual", "0"), ("LifeCheckPreAlarm", "0"),
              ("FallDetection", "0")),
    "KX4": _F(("CallSOS", "0"), ("CallSOSNumber", "%"), ("ResetPersonalAlarm", "0"),
              ("BeaconFilterBlockTime", "120"), ("BeaconFilterBlockTimeAllBeacons", "0"),
              ("BeaconFilterResetTime", "0"), ("BeaconBatEmptySMS", "0"), ("DaylightSaving", "1"),
              ("SMSLanguage", "0"), ("BeaconFacilityID", "0000"), ("BeaconIndividualID", "0000000000"),
              ("BeaconFilterGPS_GEO", "1"), ("BeaconFilterGMT", "1"), ("BeaconFilterGSO", "1"),
              ("CentralCallbackNumber", ""), ("BeaconFilterMode", "0"), ("BeaconFilterInterval", "30"),
              ("Sensortest", "0"), ("WatchmenInterval", "0"), ("WatchmenGEODisctance", "0"),
              ("RedButtonPushAlarmDelay", "0"), ("CallSOSButtonPushDelay", "10"), ("TimeSync", "7"),
              ("AutomaticCallAccept", "0"), ("NumberOfRingTonesAutoHookUp", "4"), ("KeepOnInCharger", "0"),
              ("Damping", "15"), ("LanguageVoiceAnnounces", "en"), ("VibratorOnNahortung", "0"),
              ("MuteOnAlarmBitmask", "0"), ("HostageMuteMode", "0"), ("AutomaticSwitchOnTime", "0")),
    "KX5": _F(("ManualAPN", "%"), ("ManualAPNConState", "0", "own"), ("ManualAPNUsername", ""),
              ("ManualAPNPassword", ""), ("UseOnlyManualAPN", "0"), ("AutomaticAPN", "", "own"),
              ("AutomaticAPNConState", "0", "own"), ("APNDBDate", "", "own")),
    "KX6": _F(("SUPLServer", "supl.google.com"), ("SUPLPort", "7276")),
    "KX7": _F(("PosixTimeZone", ""), ("PosdownAngle", "45"), ("MotionSensitive", "75"), ("LossAlarm", "0"),
              ("SwitchOnWithRedButton", "1"), ("EscapeTimeout", "0"), ("EscapeInterval", "300"),
              ("StopOnAck", "0"), ("EscapePreAlarm", "7"), ("AllwaysHandsfree", "0")),
    "KX8": _F(("AllowAutomaticAnswerOnlyFromAuthorizedNumbers", "1"), ("UseBeaconEcoMode", "0"),
              ("EcoModeNetworkID", "0"), ("Deviceturn90Deg", "0"), ("PressureAdjustValue", "", "own"),
              ("SerialNumberOfPressureReferenceStation", "", "own")),
    "KX9": _F(*[(f"GeoFencing{k}{i}", "0") for i in range(1, 6) for k in ("Type", "Reason", "LocationSet")]),
    "GIT": _F(("FirmwareHash", "", "own"), ("FirmwareDate", "", "own"), ("TelitFirmwareVersion", "", "own")),
    "KXP 1,": _F(*[(f"PhoneNumber{i}", "%") for i in range(1, 7)]),
    "KXP 7,": _F(*[(f"PhoneNumber{i}", "%") for i in range(7, 13)]),
    "KXP 13,": _F(*[(f"PhoneNumber{i}", "%") for i in range(13, 17)]),
    "KXA1": _F(("URI1", "")),
    "KXA2": _F(("URI1", "")),
    "KXB": _F(("ReactToPanicButtons", "0"), ("HowToReactToPanicButtons", "0"),
              ("ForwardPanicButtonBatteryEmpty", "1"), *[(f"PanicButtonSerNumber{i}", "") for i in range(1, 6)]),
    "KXC1": _F(*[(f"AlarmReason{i}", "31981314") for i in range(1, 11)]),
    "KXC2": _F(*[(f"AlarmReason{i}", "31981314") for i in range(11, 17)],
               ("AlarmReasonHTTP", "31981314"), ("AlarmReasonTCP", "31981314"), ("AlarmReasonISM", "31981314")),
    "KXD": _F(("TextClassInformation", "Info"), ("TextClassAutomaticAlarmsAccidents", "Accident (autom.)"),
              ("TextClassAutomaticAlarmsHoldups", "Holdup (autom.)"), ("TextClassWantedAlarmsAccidents", "Accident"),
              ("TextClassWantedAlarmsHoldups", "Holdup")),
    "KXF": _F(*[(f"{k}{i}", "0") for i in range(1, 17) for k in ("Autoanswer", "IsCenter", "CanConfigure")]),
    "KXG": _F(("WaitUntilHumanKeyPress", "0"), ("WaitUntilMachinePlayedTone", "0"),
              *[(f"DTMFToneSlot{i}", "0") for i in range(1, 17)]),
    "KXVC": _F(("SlotSOS", "%"), ("SlotLifecheckVoice", "%"), ("SlotGreen", "%"), ("SlotBlack", "%"),
               *[(f"PrioRedPhoneSlot{i}", "%") for i in range(1, 17)]),
    "KXT": _F(("SMSTemplate", "")),
    "KXS": _F(*[(f"{k}{n}", "0") for n in [f"SMSPhone{i}" for i in range(1, 17)] + ["Http1", "TCP", "ISMGateway1"]
                for k in ("Prio", "Type", "Lang")]),
    "GP1": _F(("PINInsideDevice", "9778"),),
}
for _i in range(16):
    BLOCKS[f"MK{_i}"] = _F(("BeaconID", ""), ("PlainTextName", ""))

# Blocks written as groups of three fields, groups ended by ";" (BuildKX9/KXF/KXSOutSMS).
GROUPED = {"KX9", "KXF", "KXS"}
# Fields per ";"-group where the group's last field may hold commas: a KX7 time zone
# ("CET-1CEST,M3.5.0/2,M10.5.0/3"), a KX9 GPS location set ("lat,long,range").
GROUP_SIZE = {"KX7": 1, "KX9": 3}

# A command: "&", "#" or "%", then the block name ("KXP 1," carries its first slot number).
_COMMAND = re.compile(r";([&#%])(KXP \d+,|(?:KX[0-9A-Z]+|MK\d+|GIT|GP1)(?=[ ;]|$))")

_GSM_EXTENDED = set("^{}\\[~]|\u20ac\f")

_REGISTRY = {}
_LOCK = threading.RLock()


def gsm_length(text):
    """Length of text in GSM 7-bit septets (extension-table characters take two)."""
    return sum(2 if ch in _GSM_EXTENDED else 1 for ch in text)


def firmware_hash_for(date):
    """A 40-digit firmware hash for a firmware date (fixed for a date, as a build would be)."""
    return hashlib.sha1(f"handset-firmware-{date}".encode()).hexdigest()


class Handset:
    """One handset.  sms(text) and ism(text) return its answers (see the module text)."""

    def __init__(self, number="", password="ABCDE", serial="30010001", firmware_hash=None,
                 firmware_date=1556193397, telit="12.00.006", state_file=None):
        self.number = number
        self.serial = str(serial)
        self.firmware_date = str(firmware_date)
        self.firmware_hash = firmware_hash or firmware_hash_for(self.firmware_date)
        self.telit = telit
        self.state_file = state_file
        self.key = number or self.serial
        with _LOCK:
            state = _REGISTRY.get(self.key)
            if state is None:
                state = self._load() or {"password": password, "factory_password": password, "blocks": {}}
                _REGISTRY[self.key] = state
        self.state = state

    # ---- state -------------------------------------------------------------------------------

    def _load(self):
        if self.state_file and os.path.exists(self.state_file):
            with open(self.state_file, encoding="utf-8") as f:
                return json.load(f).get(self.key)
        return None

    def _save(self):
        if not self.state_file:
            return
        data = {}
        if os.path.exists(self.state_file):
            with open(self.state_file, encoding="utf-8") as f:
                data = json.load(f)
        data[self.key] = self.state
        tmp = self.state_file + ".tmp"
        with open(tmp, "w", encoding="utf-8") as f:
            json.dump(data, f, indent=1)
        os.replace(tmp, self.state_file)

    @property
    def password(self):
        return self.state["password"]

    def factory(self, block):
        values = [field[1] for field in BLOCKS[block]]
        if block == "KX1":
            values[1] = self.number or values[1]
            values[7] = self.state["factory_password"]
        return values

    def values(self, block):
        """The block's fields as the handset holds them, its own fields filled in."""
        values = list(self.state["blocks"].get(block) or self.factory(block))
        if block == "KX1":
            values[8:11] = [str(int(time.time())), self.firmware_hash[:7], self.serial]
        elif block == "GIT":
            values = [self.firmware_hash, self.firmware_date, self.telit]
        return values

    def block_text(self, block):
        """"KX1 f1,f2,...;" as the handset reports a block."""
        values = self.values(block)
        if block == "KX7":
            body = ";".join(values)
        elif block in GROUPED:
            body = ";".join(",".join(values[i:i + 3]) for i in range(0, len(values), 3))
        else:
            body = ",".join(values)
        header = block if block.startswith("KXP ") else block + " "
        return header + body + ";"

    # ---- commands ----------------------------------------------------------------------------

    def _write(self, block, body):
        fields = []
        for group in body.split(";"):
            size = GROUP_SIZE.get(block, 0)
            fields += group.split(",") if size == 0 else group.split(",", size - 1)
        values = list(self.state["blocks"].get(block) or self.factory(block))
        for i, (field, value) in enumerate(zip(BLOCKS[block], fields)):
            if value != "" and "own" not in field[2:]:
                values[i] = value
        self.state["blocks"][block] = values
        if block == "KX1" and values[7] not in ("", "%"):
            self.state["password"] = values[7]

    def run(self, text):
        """Runs one command text "<pw>;..." and returns the blocks it answers with, in order."""
        text = text.strip("\r\n")
        if ";" not in text:
            return []
        password, rest = text.split(";", 1)
        rest = ";" + rest
        with _LOCK:
            if password != self.password:
                return []
            commands = list(_COMMAND.finditer(rest))
            answers = []
            changed = False
            for n, match in enumerate(commands):
                op, block = match.group(1), match.group(2)
                if block not in BLOCKS:
                    continue  # e.g. the reset "&KXE R": nothing stored, no answer
                end = commands[n + 1].start() if n + 1 < len(commands) else len(rest)
                body = rest[match.end():end]
                if body.startswith(" "):
                    body = body[1:]
                if body.endswith(";"):
                    body = body[:-1]
                if op == "&" and block != "GIT":
                    self._write(block, body)
                    changed = True
                elif op == "%":
                    self.state["blocks"].pop(block, None)
                    if block == "KX1":
                        self.state["password"] = self.state["factory_password"]
                    changed = True
                answers.append(self.block_text(block))
            if changed:
                self._save()
            return answers

    def sms(self, text):
        """Answers to one SMS: texts "GXQ;KX1 ...;KX2 ...;" of at most 160 GSM characters."""
        texts = []
        current = ""
        for block in self.run(text):
            if current and gsm_length("GXQ;" + current + block) > 160:
                texts.append("GXQ;" + current)
                current = ""
            current += block
        if current:
            texts.append("GXQ;" + current)
        return texts

    def ism(self, text):
        """Answers to an ISM command list (one "<pw>;..." per line): one line per block."""
        lines = []
        for line in re.split(r"\r\n|\r|\n", text or ""):
            if line.strip():
                lines.extend(self.run(line))
        return lines


def main(argv):
    """python3 handset.py [--ism] [--state FILE] [--password PW] TEXT...: prints the answers."""
    import argparse
    parser = argparse.ArgumentParser(description="Stand-in handset: prints its answers to command texts.")
    parser.add_argument("--ism", action="store_true", help="answer as over ISM (lines) instead of SMS")
    parser.add_argument("--number", default="")
    parser.add_argument("--password", default="ABCDE")
    parser.add_argument("--serial", default="30010001")
    parser.add_argument("--state", help="JSON file that keeps the handset's blocks between runs")
    parser.add_argument("text", nargs="+")
    args = parser.parse_args(argv)
    handset = Handset(args.number, args.password, serial=args.serial, state_file=args.state)
    for text in args.text:
        for answer in (handset.ism(text) if args.ism else handset.sms(text)):
            print(answer)


if __name__ == "__main__":
    main(sys.argv[1:])
