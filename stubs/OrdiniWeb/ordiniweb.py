#!/usr/bin/env python3
# Stand-in for the web-orders service that Zalsarex asks at My.Settings.WSPath
# (frmOrdini "Importa Ordine"). Serves on 127.0.0.1:PORT the pending orders kept in FILE:
#   GET ...?u=..&p=..       -> the content of FILE, {"h": [{"testata": {...}, "righe": [...]}, ...]}
#   GET ...?u=..&p=..&o=N   -> moves order N (testata.OrdineN) from "h" to "eseguiti" in FILE and
#                              answers "Ordine N eseguito." ("Ordine N non trovato." if not pending).
# FILE is read at each request, so it can be written while the service runs (a missing FILE is no order).
# Usage: python3 ordiniweb.py PORT FILE
import json, os, sys
from http.server import BaseHTTPRequestHandler, HTTPServer
from urllib.parse import urlparse, parse_qs

porta, archivio = int(sys.argv[1]), sys.argv[2]

def leggi():
    if not os.path.exists(archivio):
        return {"h": []}
    with open(archivio, encoding="utf-8") as f:
        return json.load(f)

class Servizio(BaseHTTPRequestHandler):
    def do_GET(self):
        o = parse_qs(urlparse(self.path).query).get("o")
        dati = leggi()
        if o is None:
            risposta, tipo = json.dumps({"h": dati.get("h", [])}), "application/json"
        else:
            n, tipo = o[0], "text/plain"
            trovati = [x for x in dati.get("h", []) if str(x["testata"]["OrdineN"]) == n]
            if trovati:
                dati["h"] = [x for x in dati["h"] if x not in trovati]
                dati.setdefault("eseguiti", []).extend(trovati)
                with open(archivio, "w", encoding="utf-8") as f:
                    json.dump(dati, f, ensure_ascii=False, indent=1)
                risposta = "Ordine %s eseguito." % n
            else:
                risposta = "Ordine %s non trovato." % n
        corpo = risposta.encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", tipo + "; charset=utf-8")
        self.send_header("Content-Length", str(len(corpo)))
        self.end_headers()
        self.wfile.write(corpo)

    def log_message(self, *args):
        pass

try:
    servizio = HTTPServer(("127.0.0.1", porta), Servizio)
except OSError as e:
    sys.exit("ordiniweb.py: porta %d: %s" % (porta, e.strerror))
servizio.serve_forever()
