#!/usr/bin/env python3
"""Stand-in for the network signal tower: a TCP server on 127.0.0.1 port 20000 that keeps the
lamp state. A packet whose byte 0 is 1 sets bytes 2 to 7 as the new state; every packet is
answered with the current state in the same 8-byte layout (2 red, 3 yellow, 7 sound)."""
import socket
import socketserver

state = bytearray(8)


class Tower(socketserver.BaseRequestHandler):
    def handle(self):
        while len(packet := self.request.recv(8, socket.MSG_WAITALL)) == 8:
            if packet[0] == 1:
                state[2:8] = packet[2:8]
            self.request.sendall(state)


socketserver.TCPServer.allow_reuse_address = True
socketserver.TCPServer(("127.0.0.1", 20000), Tower).serve_forever()
