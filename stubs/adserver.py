#!/usr/bin/env python3
"""Stand-in for the ad server that frmMain.GetAdvertisement asks for its banner link.

It listens on 127.0.0.1 and answers every GET with the text of an ad file, read anew for each
request, and prints each request it gets. The program reaches it as its proxy (http_proxy), so
the address in the program's code stays as it is.
Usage: adserver.py PORT [AD_FILE]   (AD_FILE defaults to ad.txt beside this file)
"""
import http.server, os, sys

port = int(sys.argv[1])
ad_file = sys.argv[2] if len(sys.argv) > 2 else os.path.join(os.path.dirname(os.path.abspath(__file__)), 'ad.txt')


class AdHandler(http.server.BaseHTTPRequestHandler):
    def do_GET(self):
        print('GET', self.path, flush=True)
        with open(ad_file, 'rb') as f:
            body = f.read()
        self.send_response(200)
        self.send_header('Content-Type', 'text/plain')
        self.send_header('Content-Length', str(len(body)))
        self.end_headers()
        self.wfile.write(body)

    def log_message(self, format, *args):
        pass


server = http.server.HTTPServer(('127.0.0.1', port), AdHandler)
print('ad server listening on 127.0.0.1:%d, serving %s' % (port, ad_file), flush=True)
server.serve_forever()
