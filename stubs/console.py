#!/usr/bin/python3
"""STAND-IN CONSOLE: a plain stand-in for the console (a device) that AvaConfig and Weltera talk to.

It is not the console's software. It serves FTP on 127.0.0.1 over a root folder of its own, in
which a drive-letter path maps to a folder (C: to <root>/C, E:\\TDATA\\... to <root>/E/TDATA/...),
answers SITE REBOOT, and answers the UDP auto-detect ping on port 4905.
Run it, and everything that talks to it, inside a private network namespace (see README.md).
"""
import argparse
import fnmatch
import os
import re
import shutil
import socket
import threading

from pyftpdlib.authorizers import DummyAuthorizer
from pyftpdlib.filesystems import AbstractedFS
from pyftpdlib.handlers import FTPHandler, proto_cmds
from pyftpdlib.servers import FTPServer

HERE = os.path.dirname(os.path.abspath(__file__))
SETTINGS = os.path.join(HERE, '..', 'AvaConfig', 'default.xml')
EEPROM = os.path.join('E', 'TDATA', '080299ff', 'EEPROM_BACKUP.BIN')
PING_PORT = 4905


class DriveFS(AbstractedFS):
    """Maps 'C:', 'C:/x' and 'E:\\x\\y' to '/C', '/C/x' and '/E/x/y'."""

    def ftpnorm(self, ftppath):
        path = ftppath.replace('\\', '/')
        m = re.match(r'^/?([A-Za-z]):/*(.*)$', path)
        if m:
            path = '/' + m.group(1).upper() + '/' + m.group(2)
        return AbstractedFS.ftpnorm(self, path)


class ConsoleHandler(FTPHandler):
    abstracted_fs = DriveFS
    proto_cmds = dict(proto_cmds)
    proto_cmds['SITE REBOOT'] = dict(perm=None, auth=True, arg=False,
                                     help='Syntax: SITE REBOOT (reboot the console).')

    def ftp_SITE_REBOOT(self, line):
        print('REBOOT requested by %s' % self.remote_ip, flush=True)
        self.respond('200 Rebooting.')

    def ftp_NLST(self, path):
        """NLST with a mask such as *.* lists the matching names of the folder."""
        folder, mask = os.path.split(path)
        if not any(c in mask for c in '*?['):
            return FTPHandler.ftp_NLST(self, path)
        try:
            names = sorted(n for n in self.fs.listdir(folder) if fnmatch.fnmatch(n, mask))
        except OSError as err:
            return self.respond('550 %s.' % err.strerror)
        self.push_dtp_data(''.join(n + '\r\n' for n in names).encode('utf8'), cmd='NLST')
        return path


def fill_root(root):
    """Gives an empty root what a console holds."""
    if os.listdir(root):
        return
    os.makedirs(os.path.join(root, 'C', 'shoutcast'))
    shutil.copyfile(SETTINGS, os.path.join(root, 'C', 'weltera.xml'))
    shutil.copyfile(SETTINGS, os.path.join(root, 'C', 'weltera.xml.bak'))
    os.makedirs(os.path.dirname(os.path.join(root, EEPROM)))
    with open(os.path.join(root, EEPROM), 'wb') as f:
        f.write(os.urandom(256))


def answer_pings(args):
    sock = socket.socket(socket.AF_INET, socket.SOCK_DGRAM)
    sock.setsockopt(socket.SOL_SOCKET, socket.SO_BROADCAST, 1)
    sock.setsockopt(socket.SOL_SOCKET, socket.SO_REUSEADDR, 1)
    sock.bind(('255.255.255.255', PING_PORT))
    reply = ('%s;%s;%s;%d' % (args.nickname, args.user, args.password, args.port)).encode('ascii')
    while True:
        data, sender = sock.recvfrom(1024)
        if data == b'ping\0':
            print('PING from %s:%d' % sender, flush=True)
            sock.sendto(reply, sender)


def main():
    p = argparse.ArgumentParser(description=__doc__.splitlines()[0])
    p.add_argument('--port', type=int, default=2121)
    p.add_argument('--user', default='xbox')
    p.add_argument('--password', default='xbox')
    p.add_argument('--nickname', default='StandInBox')
    p.add_argument('--root', default=os.path.join(HERE, 'console-root'))
    args = p.parse_args()

    os.makedirs(args.root, exist_ok=True)
    fill_root(args.root)

    threading.Thread(target=answer_pings, args=(args,), daemon=True).start()

    authorizer = DummyAuthorizer()
    authorizer.add_user(args.user, args.password, args.root, perm='elradfmwMT')
    ConsoleHandler.authorizer = authorizer
    server = FTPServer(('127.0.0.1', args.port), ConsoleHandler)
    print('Stand-in console on 127.0.0.1:%d, root %s' % (args.port, args.root), flush=True)
    server.serve_forever()


if __name__ == '__main__':
    main()
