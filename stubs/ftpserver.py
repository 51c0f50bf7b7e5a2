# The shop's FTP hosts, replaced by a real FTP server on this machine (pyftpdlib).
# Usage: ftpserver.py ROOT — both accounts of the program log in to ROOT with write rights.
import sys
from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer

authorizer = DummyAuthorizer()
for user, password in (("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER"), ("ftp_user", "YOUR_FTP_PASSWORD")):
    authorizer.add_user(user, password, sys.argv[1], perm="elradfmwMT")
FTPHandler.authorizer = authorizer
FTPServer(("127.0.0.1", 21), FTPHandler).serve_forever()
