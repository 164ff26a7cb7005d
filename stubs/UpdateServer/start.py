#!/usr/bin/python3
"""Loopback FTP update server for Generare CP: a stand-in for the real update server.

Serves a folder read-only to anonymous users on 127.0.0.1 only, with Debian's python3-pyftpdlib.
By default that is files/ beside this script: a Versions.xml (the FileVersions rows ID,
FTP_LOCATION, MODULE, VERSION, INSTALLDATE) listing the modules of the shipped Versions.xml, all at
1.0.0 but VersionInfo.mht at 1.0.10, and that newer module's file.

    /usr/bin/python3 stubs/UpdateServer/start.py [PORT [FOLDER]]      (PORT 2121 by default)

Point config.xml's VersionsFileFTPLocation at ftp://127.0.0.1:PORT/Versions.xml; the
FTP_LOCATION of files/Versions.xml names port 2121. Stop it with Ctrl+C.
"""
import os
import sys

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class Handler(FTPHandler):
    def ftp_SIZE(self, path):
        # Mono's FtpWebRequest sends SIZE in ASCII mode, which pyftpdlib refuses: answer it as in binary mode.
        kind, self._current_type = self._current_type, "i"
        try:
            return FTPHandler.ftp_SIZE(self, path)
        finally:
            self._current_type = kind


port = int(sys.argv[1]) if len(sys.argv) > 1 else 2121
folder = sys.argv[2] if len(sys.argv) > 2 else os.path.join(os.path.dirname(os.path.abspath(__file__)), "files")
Handler.authorizer = DummyAuthorizer()
Handler.authorizer.add_anonymous(folder)
FTPServer(("127.0.0.1", port), Handler).serve_forever()
