#!/bin/bash
# Installationsschritt: legt einen Installationsordner an, wie ihn das Setup anlegt
# (Programme, Platzhalter-Assemblies, Datenbanken aus db/*.sql, REPORTS\, UPDATE\, Dokumente, Registry-Schlüssel).
# Aufruf nach dem Build:  ./install.sh <Zielordner>
set -e
root=$(cd "$(dirname "$0")" && pwd)
dest=$(realpath -m "${1:?Zielordner fehlt}")
mkdir -p "$dest/REPORTS" "$dest/UPDATE"
for out in "$root"/00*_*/src/bin/Debug/net48 "$root"/stubs/QSYSUP70/bin/Debug/net48; do
  [ -d "$out" ] && cp -r "$out"/. "$dest"/
done
# Schlüsseldatei von List & Label, die QTMSYS10 zur Datenbank kopiert (Platzhalter wie die Bibliothek in stubs/)
[ -f "$dest/cmll19ks.dll" ] || : > "$dest/cmll19ks.dll"
# Dokumente, die die Programme öffnen (Lizenz, erste Schritte, Handbuch): leere einseitige PDF-Platzhalter
for doc in LIZENZ QT_FIRST_STEPS QT_HANDBUCH; do
  [ -f "$dest/$doc.PDF" ] || printf '%s\n' '%PDF-1.4' '1 0 obj << /Type /Catalog /Pages 2 0 R >> endobj' '2 0 obj << /Type /Pages /Kids [3 0 R] /Count 1 >> endobj' '3 0 obj << /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] >> endobj' 'xref' '0 4' '0000000000 65535 f ' '0000000009 00000 n ' '0000000058 00000 n ' '0000000115 00000 n ' 'trailer << /Size 4 /Root 1 0 R >>' 'startxref' '186' '%%EOF' > "$dest/$doc.PDF"
done
for db in QTMFIL10 QTMLOC10 QTMMES10 QTMTMP10 QTMJOU10; do
  rm -f "$dest/$db.accdb"
  sqlite3 "$dest/$db.accdb" < "$root/db/$db.sql"
done
# Mono hält HKCU in ~/.mono/registry (je Schlüssel ein Ordner mit values.xml)
reg="$HOME/.mono/registry/CurrentUser/software"
mkdir -p "$reg/brivivel/qsytime" "$reg/microsoft/windows/currentversion/run"
cat > "$reg/brivivel/qsytime/values.xml" <<XML
<values>
<value name="basepath" type="string">$dest/QTMFIL10.accdb</value>
<value name="progpath" type="string">$dest/QSTIME10.EXE</value>
<value name="wizzard" type="string">0</value>
</values>
XML
[ -f "$reg/microsoft/windows/currentversion/run/values.xml" ] || echo "<values/>" > "$reg/microsoft/windows/currentversion/run/values.xml"
echo "installiert in $dest"
