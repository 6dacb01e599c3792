#!/usr/bin/env python3
# Stand-in for the MelroTro loyalty web service that the program posts XML to (setting
# url_melrotro, by default the service's https address): http://127.0.0.1:8089/ws.
# Each request is <ws-v1c><login/><pass/><comando nombre="..."> ... </comando></ws-v1c> and is
# answered <ws-v1c><resultado>OK|ERROR</resultado>...</ws-v1c>. The login and password must be
# those of an account. Commands:
#   UsuarioConsultar <tarjeta>         -> <usuario> nombre apellidos dni vipis cardis </usuario>
#   OfertasListado                     -> <ofertas><oferta> id titulo ... f_fin </oferta>...</ofertas>
#                                         (the offers whose dates include today)
#   CompraRegistrar <tarjeta> <oferta><id_oferta/><cantidad/></oferta>...
#                                      -> adds cantidad x the offer's vipis and cardis to the card
#   UsuarioAlta <tarjeta/><nombre/><apellidos/><dni/>, OfertaAlta <id/><titulo/>... (what the
#   service's own back office does; used by an operator or a test to load cards and offers)
# The state (accounts, cards, offers, purchases) lives in $DTPV_MELROTRO (default
# /tmp/dtpv-melrotro.json); on first start it is loaded from datos.json beside this file.
import json, os, sys, datetime, xml.etree.ElementTree as ET
from http.server import HTTPServer, BaseHTTPRequestHandler
from xml.sax.saxutils import escape

aqui = os.path.dirname(os.path.abspath(__file__))
archivo = os.environ.get("DTPV_MELROTRO", "/tmp/dtpv-melrotro.json")
CAMPOS_OFERTA = ["id", "titulo", "descripcion", "condiciones", "precio_normal", "precio_oferta",
                 "descuento", "simbolo", "vipis", "cardis", "f_inicio", "f_fin"]

def cargar():
    if not os.path.exists(archivo):
        with open(os.path.join(aqui, "datos.json")) as f:
            guardar(json.load(f))
    with open(archivo) as f:
        return json.load(f)

def guardar(d):
    with open(archivo, "w") as f:
        json.dump(d, f, indent=1)

def txt(e, tag):
    x = e.find(tag)
    return (x.text or "").strip() if x is not None else ""

def num(s):
    try:
        return float(s.replace(",", "."))
    except ValueError:
        return 0.0

def respuesta(ok, cuerpo=""):
    return "<?xml version=\"1.0\" encoding=\"UTF-8\"?><ws-v1c><resultado>%s</resultado>%s</ws-v1c>" % ("OK" if ok else "ERROR", cuerpo)

def elementos(d):
    return "".join("<%s>%s</%s>" % (k, escape(str(v)), k) for k, v in d.items())

def atender(texto):
    try:
        raiz = ET.fromstring(texto)
    except ET.ParseError:
        return respuesta(False, "<error>XML no valido</error>")
    d = cargar()
    if d["cuentas"].get(txt(raiz, "login")) != txt(raiz, "pass") or txt(raiz, "login") == "":
        return respuesta(False, "<error>login</error>")
    c = raiz.find("comando")
    nombre = c.get("nombre") if c is not None else ""
    if nombre == "UsuarioConsultar":
        u = d["usuarios"].get(txt(c, "tarjeta"))
        return respuesta(True, "<usuario>%s</usuario>" % elementos(u)) if u else respuesta(False, "<error>tarjeta</error>")
    if nombre == "OfertasListado":
        hoy = datetime.date.today().isoformat()
        vivas = [o for o in d["ofertas"] if o["f_inicio"] <= hoy <= o["f_fin"]]
        return respuesta(True, "<ofertas>%s</ofertas>" % "".join("<oferta>%s</oferta>" % elementos(o) for o in vivas))
    if nombre == "CompraRegistrar":
        u = d["usuarios"].get(txt(c, "tarjeta"))
        if not u:
            return respuesta(False, "<error>tarjeta</error>")
        compra = []
        for o in c.findall("oferta"):
            of = next((x for x in d["ofertas"] if str(x["id"]) == txt(o, "id_oferta")), None)
            if of is None:
                return respuesta(False, "<error>oferta %s</error>" % escape(txt(o, "id_oferta")))
            n = int(num(txt(o, "cantidad")))
            compra.append({"oferta": of["id"], "cantidad": n})
            u["vipis"] = int(u["vipis"]) + n * int(num(str(of["vipis"])))
            u["cardis"] = int(u["cardis"]) + n * int(num(str(of["cardis"])))
        d["compras"].append({"tarjeta": txt(c, "tarjeta"), "lineas": compra, "fecha": datetime.datetime.now().isoformat()})
        guardar(d)
        return respuesta(True, "<usuario>%s</usuario>" % elementos(u))
    if nombre == "UsuarioAlta" and txt(c, "tarjeta"):
        d["usuarios"][txt(c, "tarjeta")] = {"nombre": txt(c, "nombre"), "apellidos": txt(c, "apellidos"),
                                            "dni": txt(c, "dni"), "vipis": 0, "cardis": 0}
        guardar(d)
        return respuesta(True)
    if nombre == "OfertaAlta" and txt(c, "id"):
        o = {k: txt(c, k) for k in CAMPOS_OFERTA}
        d["ofertas"] = [x for x in d["ofertas"] if str(x["id"]) != o["id"]] + [o]
        guardar(d)
        return respuesta(True)
    return respuesta(False, "<error>comando</error>")

class H(BaseHTTPRequestHandler):
    def do_POST(self):
        cuerpo = self.rfile.read(int(self.headers.get("Content-Length", 0))).decode("utf-8")
        r = atender(cuerpo).encode("utf-8")
        self.send_response(200)
        self.send_header("Content-Type", "text/xml; charset=utf-8")
        self.send_header("Content-Length", str(len(r)))
        self.end_headers()
        self.wfile.write(r)
    def log_message(self, *a):
        pass

if __name__ == "__main__":
    HTTPServer(("127.0.0.1", int(sys.argv[1]) if len(sys.argv) > 1 else 8089), H).serve_forever()
