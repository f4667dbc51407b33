#!/usr/bin/env python3
"""Stand-in for the motor registry's INFOWS SOAP services that UranoMCTC calls: vehicle owners
(dettaglio<Veicolo>Comproprietari, dettaglioMacchinaOperatrice), lessees (dettaglio<Veicolo>Locato /
Locata) and driving licences (dettaglioPatente). SOAP 1.1 over HTTP on 127.0.0.1: it checks the
WS-Security UsernameToken against its own users and answers from the records of an archive file
(Archivio.xml beside it), by plate or by person; an unknown plate or person gets an <errore> element,
and an owner request with <pdf>true</pdf> gets a small PDF naming the plate. Elements are matched by
local name, because Mono writes the unwrapped request body without its namespace.

  python3 infows.py [--porta 8094] [--archivio Archivio.xml]
"""
import argparse
import base64
import os
import sys
import xml.etree.ElementTree as ET
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

SOAP = "http://schemas.xmlsoap.org/soap/envelope/"
NS = "http://www.dtt.it/xsd/INFOWS"
TIPI = [("Autoveicolo", "AUTOVEICOLO"), ("Motoveicolo", "MOTOVEICOLO"), ("Ciclomotore", "CICLOMOTORE"),
        ("Rimorchio", "RIMORCHIO"), ("MacchinaAgricola", "MACCH.AGRICOLA"), ("MacchinaOperatrice", "MACCH.OPERATRICE")]
archivio = None


def locale(nodo):
    return nodo.tag.rsplit("}", 1)[-1]


def trova(radice, nome):
    return next((n for n in radice.iter() if locale(n) == nome), None)


def testo(radice, nome):
    n = trova(radice, nome)
    return None if n is None else (n.text or "")


def E(nome, *figli, testo=None):
    """An element of the INFOWS namespace; children that are None are left out, lists are spread."""
    e = ET.Element("{%s}%s" % (NS, nome))
    e.text = testo
    for f in figli:
        for g in (f if isinstance(f, list) else [f]):
            if g is not None:
                e.append(g)
    return e


def T(nome, valore):
    return E(nome, testo=valore)


def errore(codice, descrizione):
    return E("errore", T("codiceErrore", codice), T("descrizioneErrore", descrizione))


def anagrafica(p):
    nascita = T("dataNascita", p.get("dataNascita")) if p.get("dataNascita") else T("annoNascita", p.get("annoNascita"))
    if p.get("statoNascita"):
        luogo = E("luogoEstero", T("localitaEstera", p.get("localitaNascita")), T("codiceInternazionaleEstero", p.get("statoNascita")))
    else:
        luogo = E("luogoItaliano", T("siglaProvincia", p.get("provinciaNascita")), T("descrizioneComune", p.get("comuneNascita")))
    return E("anagrafica", T("nome", p.get("nome")), T("cognome", p.get("cognome")), nascita,
             T("codiceFiscale", p.get("codiceFiscale")), E("luogoNascita", luogo))


def residenza(p):
    """Province then town for Italy, or the place abroad; then the address."""
    if p.get("statoResidenza"):
        luogo = [E("datiResidenzaEstera", T("localitaEstera", p.get("localitaResidenza")),
                   T("codiceInternazionaleEstero", p.get("statoResidenza")))]
    else:
        luogo = [T("provinciaResidenza", p.get("provinciaResidenza")), T("comuneResidenza", p.get("comuneResidenza"))]
    return luogo + [T("indirizzoResidenza", p.get("indirizzo"))]


def societa(s):
    return E("personaGiuridica", T("denominazionePersonaGiuridica", s.get("denominazione")),
             T("codiceFiscalePartitaIVA", s.get("codiceFiscale")),
             E("sedeItaliana", T("siglaProvincia", s.get("provincia")), T("descrizioneComune", s.get("comune"))),
             T("indirizzo", s.get("indirizzo")))


def soggetto(s, locato):
    """An owner as the owner services give it (residence in its own element), or as the lessee
    services give it (residence fields beside the personal data)."""
    if s.tag == "societa":
        return societa(s)
    return E("personaFisica", anagrafica(s), residenza(s) if locato else E("residenza", residenza(s)))


def pdf(targa, tipo, modello):
    contenuto = "BT /F1 14 Tf 50 780 Td (Visura targa %s) Tj 0 -24 Td (%s %s) Tj ET" % (targa, tipo, modello)
    oggetti = ["<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
               "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Contents 4 0 R /Resources << /Font << /F1 5 0 R >> >> >>",
               "<< /Length %d >>\nstream\n%s\nendstream" % (len(contenuto), contenuto),
               "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>"]
    out, posizioni = "%PDF-1.4\n", []
    for i, o in enumerate(oggetti):
        posizioni.append(len(out))
        out += "%d 0 obj\n%s\nendobj\n" % (i + 1, o)
    xref = len(out)
    out += "xref\n0 %d\n0000000000 65535 f \n" % (len(oggetti) + 1)
    out += "".join("%010d 00000 n \n" % p for p in posizioni)
    out += "trailer\n<< /Size %d /Root 1 0 R >>\nstartxref\n%d\n%%%%EOF\n" % (len(oggetti) + 1, xref)
    return out.encode("latin-1")


def per_id(id_):
    return next((x for x in archivio if id_ and x.get("id") == id_), None)


def veicolo(op, richiesta):
    targa = testo(richiesta, "numeroTarga")
    tipo = next(t for nome, t in TIPI if nome in op)
    v = next((v for v in archivio.findall("veicolo") if v.get("targa") == targa and v.get("tipo") == tipo), None)
    if v is None:
        return [errore("VEI01", "Veicolo %s con targa %s non presente in archivio" % (tipo, targa))]
    modello, proprietario = v.get("modello"), per_id(v.get("proprietario"))
    if op.endswith("Locato") or op.endswith("Locata"):
        locatario = per_id(v.get("locatario"))
        if locatario is None:
            return [errore("LOC01", "Nessun locatario per la targa %s" % targa)]
        if op == "dettaglioCiclomotoreLocato":
            return [E("dettaglioCiclomotoreLocatoOutput", E("datiCiclomotoreLocato", E("datiProprietario", soggetto(locatario, True))))]
        if op == "dettaglioMacchinaOperatriceLocata":
            return [E("dettaglioMacchinaOperatriceLocataOutput", E("datiProprietario", soggetto(locatario, True)))]
        return [E("DatiTecniciVeicolo"), E("DatiAmministrativiVeicolo"), E("datiAssicurazione"),
                E("datiProprietario", soggetto(proprietario, True)),
                E("datiLocatario", E("locatario", E("datiLocatario", soggetto(locatario, True))))]
    dati_proprietario = E("datiProprietario", soggetto(proprietario, False))
    if op == "dettaglioMacchinaOperatrice":
        return [E("dettaglioMacchinaOperatriceOutput", E("macchinaOperatrice", T("tipoVeicolo", modello)), dati_proprietario)]
    nome = op[len("dettaglio"):-len("Comproprietari")].replace("Autoveicolo", "Veicolo")
    if op == "dettaglioCiclomotoreComproprietari":
        dati = [E("datiCiclomotore", T("numeroTarga", targa)), E("datiAggiuntiviCiclomotore", T("modello", modello)) if modello else None, dati_proprietario]
    else:
        dati = [E("datiVeicolo", T("modelloVeicolo", modello)), dati_proprietario]
    allegato = T("pdf", base64.b64encode(pdf(targa, tipo, modello)).decode()) if testo(richiesta, "pdf") == "true" else None
    return [E("dettaglio%sComproprietariOutput" % nome, E("dati%sComproprietari" % nome, dati), allegato)]


def patente(richiesta):
    """Licence look-up by tax code, by licence number, or by name, birth date and birth place."""
    ambito = list(trova(richiesta, "ambitoPatenteBase"))[0]
    patenti = [(p, pat) for p in archivio.findall("persona") for pat in p.findall("patente")]
    chiave = locale(ambito)
    if chiave == "codiceFiscale":
        trovate = [x for x in patenti if ambito.text and x[1].get("codiceFiscale") == ambito.text]
    elif chiave == "patente":
        trovate = [x for x in patenti if x[1].get("numero") == testo(ambito, "numeroPatente")]
    else:
        estero = testo(ambito, "codiceStatoEstero")
        trovate = [(p, pat) for p, pat in patenti
                   if p.get("cognome") == testo(ambito, "cognome") and p.get("nome") == testo(ambito, "nome")
                   and (testo(ambito, "dataNascita") or "").startswith(p.get("dataNascita") or "-")
                   and (p.get("statoNascita") == estero if estero else
                        (p.get("comuneNascita"), p.get("provinciaNascita")) == (testo(ambito, "descrizioneComune"), testo(ambito, "siglaProvincia")))]
    if not trovate:
        return [errore("PAT01", "Nessuna patente trovata")]
    p, pat = trovate[0]
    precedente = None
    if pat.get("precedente"):
        precedente = E("cronologiaPatenti", E("patentePrecedente", E("numeroPatentePrecedente", T("numeroPatente", pat.get("precedente"))),
                                              T("dataEmissione", pat.get("rilascioPrecedente"))))
    return [E("dettaglioPatenteOutput", anagrafica(p), E("residenza", residenza(p)),
              E("datiPatente", E("patenteAttuale", T("numeroPatente", pat.get("numero"))),
                T("dataEmissione", pat.get("rilascio")), T("dataScadenza", pat.get("scadenza")),
                E("listaAbilitazioniPatenteAttuale", [E("abilitazionePatente", T("codiceAbilitazione", c)) for c in pat.get("categorie").split()])),
              precedente)]


class Gestore(BaseHTTPRequestHandler):
    def do_POST(self):
        busta = ET.fromstring(self.rfile.read(int(self.headers.get("Content-Length", 0))))
        richiesta = list(trova(busta, "Body"))[0]
        nome = locale(richiesta)
        op = nome[:-len("Request")] if nome.endswith("Request") else nome
        utente, password = testo(busta, "Username"), testo(busta, "Password")
        print("%s utente=%s targa=%s" % (op, utente, testo(richiesta, "numeroTarga")), flush=True)
        stato = 200
        if not any(u.get("username") == utente and u.get("password") == password for u in archivio.findall("utente")):
            stato, corpo = 500, self.fault("soap:Client", "Autenticazione fallita")
        else:
            try:
                # the answer's element takes the namespace the request's element came with
                ns = richiesta.tag[1:].split("}")[0] if richiesta.tag.startswith("{") else None
                corpo = ET.Element("{%s}%sResponse" % (ns, op) if ns else op + "Response")
                corpo.extend(patente(richiesta) if op == "dettaglioPatente" else veicolo(op, richiesta))
            except Exception as ex:
                stato, corpo = 500, self.fault("soap:Server", str(ex))
        risposta = ET.Element("{%s}Envelope" % SOAP)
        ET.SubElement(risposta, "{%s}Body" % SOAP).append(corpo)
        dati = ET.tostring(risposta, encoding="utf-8")
        self.send_response(stato)
        self.send_header("Content-Type", "text/xml; charset=utf-8")
        self.send_header("Content-Length", str(len(dati)))
        self.end_headers()
        self.wfile.write(dati)

    @staticmethod
    def fault(codice, messaggio):
        f = ET.Element("{%s}Fault" % SOAP)
        ET.SubElement(f, "faultcode").text = codice
        ET.SubElement(f, "faultstring").text = messaggio
        return f

    def log_message(self, *a):
        pass


def main():
    global archivio
    p = argparse.ArgumentParser()
    p.add_argument("--porta", type=int, default=8094)
    p.add_argument("--archivio", default=os.path.join(os.path.dirname(os.path.abspath(__file__)), "Archivio.xml"))
    a = p.parse_args()
    archivio = ET.parse(a.archivio).getroot()
    ET.register_namespace("soap", SOAP)
    ET.register_namespace("inf", NS)
    print("INFOWS stand-in on http://127.0.0.1:%d/ (%s)" % (a.porta, a.archivio), flush=True)
    ThreadingHTTPServer(("127.0.0.1", a.porta), Gestore).serve_forever()


if __name__ == "__main__":
    sys.exit(main())
