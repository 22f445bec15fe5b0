# Test helper: makes a self-signed certificate in DIR, serves HTTP 200 for the probe and SMTP with
# STARTTLS (any AUTH accepted) on free 127.0.0.1 ports, keeps mail in DIR/mail/new, prints both ports.
import http.server, socket, ssl, subprocess, sys
from aiosmtpd.controller import Controller
from aiosmtpd.handlers import Mailbox
from aiosmtpd.smtp import AuthResult

d = sys.argv[1]
subprocess.run(["openssl", "req", "-x509", "-newkey", "rsa:2048", "-nodes", "-days", "1", "-subj", "/CN=127.0.0.1",
                "-keyout", d + "/key.pem", "-out", d + "/cert.pem"], check=True, capture_output=True)
tls = ssl.create_default_context(ssl.Purpose.CLIENT_AUTH)
tls.load_cert_chain(d + "/cert.pem", d + "/key.pem")
tls.set_ciphers("DEFAULT:@SECLEVEL=0")  # Mono's own TLS signs with SHA-1


class Probe(http.server.BaseHTTPRequestHandler):
    def do_GET(self): self.send_response(200); self.end_headers()
    def log_message(self, *a): pass


web = http.server.HTTPServer(("127.0.0.1", 0), Probe)
s = socket.socket(); s.bind(("127.0.0.1", 0)); port = s.getsockname()[1]; s.close()
Controller(Mailbox(d + "/mail"), hostname="127.0.0.1", port=port, tls_context=tls, require_starttls=True,
           authenticator=lambda *a: AuthResult(success=True)).start()
print(web.server_port, port, flush=True)
web.serve_forever()
