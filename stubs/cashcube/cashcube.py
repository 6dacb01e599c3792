#!/usr/bin/env python3
# Stand-in for the Cash Cube cash machine (coins and notes acceptor) that the sales screen (tpv,
# Control_pago_Cash_Cube) drives over TCP. Each command and reply is framed STX ... ETX.
# STARTPAY;<cents> starts a payment; INSERT;<cents> (what a customer feeding a coin or note does,
# sent by an operator or a test) adds to it; PAYSTATUS answers
# "estado;accion;reset;pagado_centimos;ultima_denominacion;" with accion 3 once the amount is
# covered; ENDPAY ends the payment (1 only if one was started); RELEASEDEVICE frees the device.
import os, socketserver
estado = {"debe": 0, "pagado": 0, "ultima": 0, "activo": False}

def responder(orden):
    partes = orden.split(";")
    c = partes[0]
    if c == "STARTPAY" and len(partes) > 1 and partes[1].isdigit():
        estado.update(debe=int(partes[1]), pagado=0, ultima=0, activo=True)
        return "STARTPAY;1"
    if c == "INSERT" and estado["activo"] and len(partes) > 1 and partes[1].isdigit():
        estado["pagado"] += int(partes[1]); estado["ultima"] = int(partes[1])
        return "INSERT;1"
    if c == "PAYSTATUS":
        accion = 3 if estado["activo"] and estado["pagado"] >= estado["debe"] else (1 if estado["activo"] else 0)
        return "%d;%d;0;%d;%d;" % (1 if estado["activo"] else 0, accion, estado["pagado"], estado["ultima"])
    if c == "ENDPAY":
        ok = estado["activo"]; estado["activo"] = False
        return "ENDPAY;%d" % (1 if ok else 0)
    if c == "RELEASEDEVICE":
        return "RELEASEDEVICE;1"
    return c + ";0"

class H(socketserver.BaseRequestHandler):
    def handle(self):
        datos = b""
        while not datos.endswith(b"\x03"):
            b = self.request.recv(256)
            if not b: return
            datos += b
        orden = datos.strip(b"\x02\x03").decode("ascii", "replace")
        self.request.sendall(b"\x02" + responder(orden).encode() + b"\x03")

socketserver.TCPServer.allow_reuse_address = True
with socketserver.ThreadingTCPServer(("127.0.0.1", int(os.environ.get("CASHCUBE_PORT", "5800"))), H) as s:
    s.serve_forever()
