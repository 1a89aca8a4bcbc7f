#!/usr/bin/env bash
# Baut die Datenbanken des Programms aus dem SQL-Text in data/: <outdir>/Daten/<Name>.mdb (SQLite-Dateien,
# die der OleDb-Ersatz in stubs/OleDb öffnet). Aufruf: bash build/data.sh <outdir>
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
out="${1:?Aufruf: data.sh <outdir>}/Daten"
mkdir -p "$out"
python3 - "$here/data" "$out" <<'PY'
import os, sqlite3, sys
src, out = sys.argv[1], sys.argv[2]
ziele = {"ynp3.mdw": "ynp3", "Vistanaut.mdb": "Vistanaut", "HafHabu.mdb": "HafHabu", "DetPlan.mdb": "DetPlan",
         "WPundRouten.mdb": "WPundRouten", "LogVorlage.mdb": "Logbuch", "Log_Standard.mdb": "Logbuch"}
for ziel, name in ziele.items():
    pfad = os.path.join(out, ziel)
    if os.path.exists(pfad):
        os.remove(pfad)
    con = sqlite3.connect(pfad)
    with open(os.path.join(src, name + ".sql"), encoding="utf-8") as f:
        con.executescript(f.read())
    con.commit()
    con.close()
PY
