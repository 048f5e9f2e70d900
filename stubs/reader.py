#!/usr/bin/env python3
"""Stand-in for the RFID reader board and its MIFARE Classic 1K cards: a device, not rebuilt.

It answers the board's commands as the program sends them (hex text with no terminator; see
shared/NOTES.md) over a pseudo-terminal linked as /dev/ttyUSB<n>, so that SerialPort.GetPortNames
lists it. Mono cannot open a pty as a serial port by itself: the small LD_PRELOAD library in
ptyfix.c is built here and handed on to the command given after "--" (or printed by --lib).

One card at a time lies on the reader. Each card's 64 blocks are kept in CARDS/<UID>.txt, one block
a line in hex, read at each command and written at each write, so a card keeps its data when taken
off and a person may edit it. A block is read or written only after its sector was authenticated
with key A (FFFFFFFFFFFF, as the sector trailer holds it) since the card was last listed.

Lines typed on stdin while it runs:
  place <UID>            put the card with this UID (8 hex digits) on the reader
  remove                 take the card off
  add <UID> <block> <n>  add n to a value block of that card's file, as the range's trap
                         machines add used targets (a game's value block is 4 * sector + 2)
  split <ms>             send each answer in two pieces, ms milliseconds apart (0: whole)
  quit

  python3 stubs/reader.py [--link /dev/ttyUSB<n>] [--cards DIR] [-- command ...]
  python3 stubs/reader.py --lib
"""
import argparse, os, selectors, signal, subprocess, sys, time, tty

HERE = os.path.dirname(os.path.abspath(__file__))
TRAILER = "FFFFFFFFFFFF" + "FF078069" + "FFFFFFFFFFFF"


def build_lib():
    src, lib = os.path.join(HERE, "ptyfix.c"), os.path.join(HERE, "ptyfix.so")
    if not os.path.exists(lib) or os.path.getmtime(lib) < os.path.getmtime(src):
        subprocess.run(["gcc", "-shared", "-fPIC", "-O2", "-o", lib, src, "-ldl"], check=True)
    return lib


class Card:
    def __init__(self, folder, uid):
        self.uid, self.path, self.authed = uid, os.path.join(folder, uid + ".txt"), set()
        if not os.path.exists(self.path):
            uid_bytes = bytes.fromhex(uid)
            bcc = uid_bytes[0] ^ uid_bytes[1] ^ uid_bytes[2] ^ uid_bytes[3]
            blocks = ["00" * 16] * 64
            blocks[0] = (uid + "%02X" % bcc + "080400").ljust(32, "0")
            for sector in range(16):
                blocks[sector * 4 + 3] = TRAILER
            self.save(blocks)

    def load(self):
        with open(self.path) as f:
            return [line.strip().upper() for line in f if line.strip()]

    def save(self, blocks):
        with open(self.path, "w") as f:
            f.write("\n".join(blocks) + "\n")


class Reader:
    def __init__(self, cards):
        self.cards, self.card, self.split = cards, None, 0

    @staticmethod
    def length(text):
        """Characters in the command that starts the buffer."""
        if text[:2] != "6D":
            return 4
        return 40 if text[2:4] == "02" else 8

    def answer(self, cmd):
        group, index = cmd[:2], cmd[2:4]
        if group == "6F":
            return "4B"
        if group == "65":
            return cmd
        if group == "69":
            if index == "01":
                return "4B"
            if self.card is None:
                return "4B00"
            self.card.authed.clear()
            return "4B01" + self.card.uid
        if group == "6D":
            if self.card is None:
                return "234080"
            block = int(cmd[4:6], 16)
            sector = block // 4
            blocks = self.card.load()
            if index == "00":
                if blocks[sector * 4 + 3][:12] != "FFFFFFFFFFFF":
                    return "234014"
                self.card.authed.add(sector)
                return "4B"
            if sector not in self.card.authed:
                return "234014"
            if index == "01":
                return "4B" + blocks[block]
            if index == "02":
                blocks[block] = cmd[8:40]
                self.card.save(blocks)
                return "4B"
        return "23" + group + "40"

    def typed(self, line):
        words = line.split()
        if words[:1] == ["place"] and len(words) == 2 and len(words[1]) == 8:
            self.card = Card(self.cards, words[1].upper())
            return "card %s placed (%s)" % (self.card.uid, self.card.path)
        if words == ["remove"]:
            self.card = None
            return "card removed"
        if words[:1] == ["add"] and len(words) == 4 and len(words[1]) == 8:
            card = Card(self.cards, words[1].upper())
            block, blocks = int(words[2]), card.load()
            data = bytes.fromhex(blocks[block])
            value = int.from_bytes(data[0:4], "little") + int(words[3])
            raw = value.to_bytes(4, "little")
            inverse = bytes(b ^ 0xFF for b in raw)
            blocks[block] = (raw + inverse + raw + bytes([block, block ^ 0xFF, block, block ^ 0xFF])).hex().upper()
            card.save(blocks)
            return "card %s block %d value %d" % (card.uid, block, value)
        if words[:1] == ["split"] and len(words) == 2 and words[1].isdigit():
            self.split = int(words[1])
            return "answers in two pieces %d ms apart" % self.split if self.split else "answers whole"
        if words == ["quit"]:
            raise SystemExit(0)
        return "? place <UID> | remove | add <UID> <block> <n> | split <ms> | quit"


def main():
    parser = argparse.ArgumentParser(description="RFID reader board stand-in")
    parser.add_argument("--link", help="serial port name to link to the pty (default: first free /dev/ttyUSB<n>)")
    parser.add_argument("--cards", default=os.path.join(HERE, "cards"), help="folder of the card files")
    parser.add_argument("--lib", action="store_true", help="build the LD_PRELOAD library, print its path and exit")
    parser.add_argument("command", nargs="*", help="program to start with the library preloaded")
    args = parser.parse_args()
    lib = build_lib()
    if args.lib:
        print(lib)
        return
    os.makedirs(args.cards, exist_ok=True)
    master, slave = os.openpty()
    tty.setraw(slave)
    link = args.link or next("/dev/ttyUSB%d" % n for n in range(100) if not os.path.lexists("/dev/ttyUSB%d" % n))
    os.symlink(os.ttyname(slave), link)
    signal.signal(signal.SIGTERM, lambda *_: sys.exit(0))
    reader, buffer, child = Reader(args.cards), "", None
    try:
        print("reader on %s (%s)" % (link, os.ttyname(slave)), flush=True)
        if args.command:
            env = dict(os.environ, LD_PRELOAD=" ".join(filter(None, [lib, os.environ.get("LD_PRELOAD")])))
            child = subprocess.Popen(args.command, env=env)
        events = selectors.DefaultSelector()
        events.register(master, selectors.EVENT_READ, "port")
        events.register(sys.stdin, selectors.EVENT_READ, "stdin")
        while child is None or child.poll() is None:
            for key, _ in events.select(0.2):
                if key.data == "stdin":
                    line = sys.stdin.buffer.raw.readline().decode("ascii", "replace")  # unbuffered: the next line stays for select
                    if not line:
                        events.unregister(sys.stdin)
                        if child is None:
                            return
                    elif line.strip():
                        print(reader.typed(line), flush=True)
                    continue
                buffer += os.read(master, 256).decode("ascii", "replace").upper()
                while len(buffer) >= 4 and len(buffer) >= reader.length(buffer):
                    size = reader.length(buffer)
                    answer = reader.answer(buffer[:size]).encode("ascii")
                    if reader.split:
                        os.write(master, answer[:len(answer) // 2])
                        time.sleep(reader.split / 1000)
                        answer = answer[len(answer) // 2:]
                    os.write(master, answer)
                    buffer = buffer[size:]
    finally:
        os.unlink(link)
        if child is not None and child.poll() is None:
            child.terminate()


if __name__ == "__main__":
    main()
