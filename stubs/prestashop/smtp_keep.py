"""SMTP stand-in handler for test runs of 001 (ObnoVo): used with Debian's aiosmtpd,
   python3 -m aiosmtpd -n -l 127.0.0.1:2525 -c smtp_keep.Keep <folder>
it keeps every message it receives as one file <folder>/<n>.eml (headers X-Peer, X-MailFrom and
X-RcptTo added by aiosmtpd), so tests can read the mails the program sent."""
import os
import time

from aiosmtpd.handlers import Message


class Keep(Message):
    def __init__(self, folder):
        super().__init__()
        self.folder = folder
        os.makedirs(folder, exist_ok=True)
        self.count = 0

    def handle_message(self, message):
        self.count += 1
        name = "%s-%04d.eml" % (time.strftime("%Y%m%d-%H%M%S"), self.count)
        tmp = os.path.join(self.folder, "." + name)
        with open(tmp, "wb") as f:
            f.write(message.as_bytes())
        os.rename(tmp, os.path.join(self.folder, name))

    @classmethod
    def from_cli(cls, parser, *args):
        if len(args) != 1:
            parser.error("smtp_keep.Keep takes one argument: the folder to keep messages in")
        return cls(args[0])
