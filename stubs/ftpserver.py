#!/usr/bin/python3
# Stand-in for the controller's FTP server (anonymous, read and write), through which the system
# settings program moves setting data and logged images: pyftpdlib (python3-pyftpdlib) serving the
# controller stand-in's data root (the setting FZ_DATA_ROOT, by default data/ beside bin/) on port
# 21 of the controller's address (the setting FZ_CONTROLLER_ADDRESS, 127.0.0.1 when unset). As on
# the controller, the folder SDDisk is its drive E: (the data root's folder "E:") and SIZE is
# answered in either transfer type.
import os

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.filesystems import AbstractedFS
from pyftpdlib.handlers import FTPHandler
from pyftpdlib.servers import FTPServer


class ControllerFS(AbstractedFS):
    def ftp2fs(self, ftppath):
        path = super().ftp2fs(ftppath)
        sd = os.path.join(self.root, "SDDisk")
        if path == sd or path.startswith(sd + os.sep):
            path = os.path.join(self.root, "E:") + path[len(sd):]
        return path


class ControllerHandler(FTPHandler):
    abstracted_fs = ControllerFS

    def ftp_SIZE(self, path):
        mode, self._current_type = self._current_type, "i"
        try:
            return super().ftp_SIZE(path)
        finally:
            self._current_type = mode


root = os.environ.get("FZ_DATA_ROOT") or os.path.join(os.path.dirname(os.path.dirname(os.path.abspath(__file__))), "data")
os.makedirs(os.path.join(root, "E:"), exist_ok=True)
ControllerHandler.authorizer = DummyAuthorizer()
ControllerHandler.authorizer.add_anonymous(root, perm="elradfmwMT")
FTPServer((os.environ.get("FZ_CONTROLLER_ADDRESS") or "127.0.0.1", 21), ControllerHandler).serve_forever()
