#!/usr/bin/env bash
# Baut build/refs: Monos 4.8-api ohne die OleDb- und SerialPort-Typen (siehe refs.cs).
set -e
here=$(cd "$(dirname "$0")" && pwd)
[ -f "$here/refs/.fertig" ] && exit 0
rm -rf "$here/refs" && cp -r /usr/lib/mono/4.8-api "$here/refs"
cecil=$(ls -d /usr/lib/mono/gac/Mono.Cecil/0.11*/ | head -1)
mcs -r:"$cecil/Mono.Cecil.dll" -out:"$here/refs.exe" "$here/refs.cs"
MONO_PATH="$cecil" mono "$here/refs.exe" /usr/lib/mono/4.8-api "$here/refs"
rm -f "$here/refs.exe"
# Monos Referenz-Microsoft.VisualBasic.dll kennt z. B. Collection.Count nicht: die Laufzeitfassung aus dem GAC gilt.
cp /usr/lib/mono/gac/Microsoft.VisualBasic/10.0.0.0__*/Microsoft.VisualBasic.dll "$here/refs/"
touch "$here/refs/.fertig"
