#!/bin/bash
# Installationsschritt: legt einen Installationsordner an, wie ihn das Setup anlegt
# (Programme, Platzhalter-Assemblies, Datenbanken aus db/*.sql, REPORTS\, Registry-Schlüssel).
# Aufruf nach dem Build:  ./install.sh <Zielordner>
set -e
root=$(cd "$(dirname "$0")" && pwd)
dest=$(realpath -m "${1:?Zielordner fehlt}")
mkdir -p "$dest/REPORTS"
for out in "$root"/00*_*/src/bin/Debug/net48 "$root"/stubs/QSYSUP70/bin/Debug/net48; do
  [ -d "$out" ] && cp -r "$out"/. "$dest"/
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
