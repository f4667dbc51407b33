#!/usr/bin/env python3
"""Stand-in for the Web API that UranoMCTC calls (its "Link WebAPI"): login, update check,
staging table, PUNTI-O file, vehicle look-ups and their PDFs. It answers HttpResponseCustom JSON on
127.0.0.1, accepts only the Bearer tokens its login issued, and keeps what it receives in a folder:
ricevuti.jsonl (every call), TabellaTemporanea.json, PUNTI-O.txt, Visure.json, ComuniAnagrafica.json
and PDF/<plate>.pdf.

  python3 uranowebapi.py --dati DIR [--porta 8093] [--utente NOME:PASSWORD] [--versione yyyyMMdd]

--versione is the date of the newest UranoMCTC: a program older than it is told to update.
"""
import argparse
import base64
import json
import os
import secrets
import threading
from http.server import BaseHTTPRequestHandler, ThreadingHTTPServer

args = None
tokens = {}
lock = threading.Lock()


def percorso(nome):
    return os.path.join(args.dati, nome)


def leggi(nome, vuoto):
    try:
        with open(percorso(nome), encoding="utf-8") as f:
            return json.load(f)
    except FileNotFoundError:
        return vuoto


def scrivi(nome, dati):
    with open(percorso(nome), "w", encoding="utf-8") as f:
        json.dump(dati, f, ensure_ascii=False, indent=1)


def risposta(stato, dati=None, errore=None):
    return stato, {"StatusCode": stato, "Data": dati, "Success": errore is None,
                   "ErrObj": None if errore is None else {"ErrorMsg": errore, "StackTrace": None},
                   "OtherData": None}


def login(corpo, _, __):
    nome, password = corpo.get("Nome"), corpo.get("Password")
    if nome not in args.utenti or args.utenti[nome] != password:
        return risposta(401, errore="Nome o password errati")
    token = secrets.token_hex(16)
    tokens[token] = nome
    return risposta(200, {"IDOperatore": list(args.utenti).index(nome) + 1, "Nome": nome, "Token": token})


def controlla_aggiornamento(_, data, __):
    if len(data) != 8 or not data.isdigit():
        return risposta(400, errore="Data non valida: " + data)
    return risposta(200, args.versione > data)


def setta_aggiornamento(_, __, utente):
    fatti = leggi("Aggiornati.json", [])
    if utente not in fatti:
        scrivi("Aggiornati.json", fatti + [utente])
    return risposta(200, True)


def tabella(corpo, cancella, inserisci):
    righe = leggi("TabellaTemporanea.json", [])
    if cancella:
        righe = [r for r in righe if r.get("Tabella") != corpo.get("Tabella")]
    if inserisci:
        righe.append(corpo)
    scrivi("TabellaTemporanea.json", righe)
    return risposta(200, len(righe))


def carica_punti_o(corpo, _, __):
    dati = base64.b64decode(corpo["FilePuntiO"])
    with open(percorso("PUNTI-O.txt"), "wb") as f:
        f.write(dati)
    return risposta(200, len(dati.splitlines()))


def carica_pdf(corpo, _, __):
    pdf = base64.b64decode(corpo["PDF_Base64"])
    if not pdf.startswith(b"%PDF"):
        return risposta(400, errore="Il file non è un PDF")
    os.makedirs(percorso("PDF"), exist_ok=True)
    with open(os.path.join(percorso("PDF"), os.path.basename(corpo["Targa"]) + ".pdf"), "wb") as f:
        f.write(pdf)
    return risposta(200, True)


def aggiungi(nome):
    def salva(corpo, _, __):
        voci = leggi(nome, [])
        scrivi(nome, voci + [corpo])
        return risposta(200, len(voci) + 1)
    return salva


METODI = {
    ("POST", "login"): login,
    ("GET", "ControllaAggiornamentoUranoMCTC"): controlla_aggiornamento,
    ("POST", "InserisciRecordTabellaTemporanea"): lambda c, _, __: tabella(c, True, True),
    ("POST", "InsertNoCancRecordTabellaTemporanea"): lambda c, _, __: tabella(c, False, True),
    ("POST", "CancRecordTabellaTemporanea"): lambda c, _, __: tabella(c, True, False),
    ("POST", "SettaPrimaVoltaFattoAggiornaUranoMctc"): setta_aggiornamento,
    ("POST", "CaricaFilePuntiO"): carica_punti_o,
    ("POST", "CaricaFileVisuraPDF"): carica_pdf,
    ("POST", "VisureMCTC_WS"): aggiungi("Visure.json"),
    ("POST", "InserisciIDComuniAnagraficaMCTC"): aggiungi("ComuniAnagrafica.json"),
}


class Gestore(BaseHTTPRequestHandler):
    def rispondi(self, metodo):
        parti = self.path.strip("/").split("/")
        # The address may carry a prefix (http://host/api/): the method is the last name, or the
        # one before the date of the update check.
        nome, argomento = (parti[-2], parti[-1]) if len(parti) > 1 and parti[-2] == "ControllaAggiornamentoUranoMCTC" else (parti[-1], "")
        lunghezza = int(self.headers.get("Content-Length") or 0)
        testo = self.rfile.read(lunghezza).decode("utf-8") if lunghezza else ""
        with lock:
            with open(percorso("ricevuti.jsonl"), "a", encoding="utf-8") as f:
                f.write(json.dumps({"metodo": metodo, "percorso": self.path, "corpo": testo}, ensure_ascii=False) + "\n")
            funzione = METODI.get((metodo, nome))
            autorizzazione = self.headers.get("Authorization", "")
            utente = tokens.get(autorizzazione[7:]) if autorizzazione.startswith("Bearer ") else None
            try:
                if funzione is None:
                    stato, corpo = risposta(404, errore="Metodo sconosciuto: " + nome)
                elif nome != "login" and utente is None:
                    stato, corpo = risposta(401, errore="Token non valido")
                else:
                    stato, corpo = funzione(json.loads(testo) if testo else {}, argomento, utente)
            except (ValueError, KeyError, TypeError) as ex:
                stato, corpo = risposta(400, errore="Richiesta non valida: %s" % ex)
        dati = json.dumps(corpo).encode("utf-8")
        self.send_response(stato)
        self.send_header("Content-Type", "application/json; charset=utf-8")
        self.send_header("Content-Length", str(len(dati)))
        self.end_headers()
        self.wfile.write(dati)

    def do_GET(self):
        self.rispondi("GET")

    def do_POST(self):
        self.rispondi("POST")


if __name__ == "__main__":
    p = argparse.ArgumentParser()
    p.add_argument("--dati", required=True)
    p.add_argument("--porta", type=int, default=8093)
    p.add_argument("--utente", action="append", default=[])
    p.add_argument("--versione", default="20000101")
    args = p.parse_args()
    args.utenti = dict(u.split(":", 1) for u in (args.utente or ["operatore:segreta"]))
    os.makedirs(args.dati, exist_ok=True)
    server = ThreadingHTTPServer(("127.0.0.1", args.porta), Gestore)
    print("UranoWebApi su http://127.0.0.1:%d/" % args.porta, flush=True)
    server.serve_forever()
