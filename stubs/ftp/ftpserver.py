# Stand-in for the program's FTP servers (central file exchange ftp.uw.hu and a user's own
# FTP / FTP backup server), using Debian's pyftpdlib. Run with /usr/bin/python3.
import logging
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

ROOT = "/srv/szinkronizalas/ftp"
PERM = "elradfmwMT"

logging.basicConfig(filename="/srv/szinkronizalas/ftp.log", level=logging.INFO)
auth = DummyAuthorizer()
auth.add_user("FTP_USER", "FTP_PASSWORD", ROOT + "/central", perm=PERM)
auth.add_user("ftpuser", "<password>", ROOT + "/central", perm=PERM)
auth.add_user("sajat", "sajat", ROOT + "/sajat", perm=PERM)

handler = FTPHandler
handler.authorizer = auth
handler.passive_ports = range(60000, 60101)
handler.masquerade_address = None  # local only
FTPServer(("0.0.0.0", 21), handler).serve_forever()
