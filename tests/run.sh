#!/bin/bash
# Baut alles und führt alle Tests aus: SFTP (sshd) und SMTP-Empfänger auf 127.0.0.1, NUnit unter Mono und Xvfb.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build QSYTIME.slnx -nologo -v q -clp:ErrorsOnly
runner=~/.nuget/packages/nunit.consolerunner/3.16.3/tools
# SFTP: Benutzer qsftp, eingesperrt in /srv/qsftp; die Tests legen darunter ihre Ordner an
id qsftp >/dev/null 2>&1 || useradd -M -s /usr/sbin/nologin qsftp
echo 'qsftp:Qst-Test-Kennwort-20' | chpasswd
mkdir -p /srv/qsftp /run/sshd /tmp/qst_sshd && chown root:root /srv/qsftp && chmod 755 /srv/qsftp
[ -f /tmp/qst_sshd/host ] || ssh-keygen -q -t ed25519 -N '' -f /tmp/qst_sshd/host
cat > /tmp/qst_sshd/config <<CFG
ListenAddress 127.0.0.1
Port 22
HostKey /tmp/qst_sshd/host
PidFile /tmp/qst_sshd/pid
UsePAM no
PasswordAuthentication yes
AllowUsers qsftp
Subsystem sftp internal-sftp
Match User qsftp
  ChrootDirectory /srv/qsftp
  ForceCommand internal-sftp -d /
CFG
kill -0 "$(cat /tmp/qst_sshd/pid 2>/dev/null)" 2>/dev/null || /usr/sbin/sshd -f /tmp/qst_sshd/config
# Drucker: Monos Druckdialog und Druckvorschau brauchen einen installierten Drucker; CUPS mit einem Drucker QST in eine Datei
grep -q '^FileDevice Yes' /etc/cups/cups-files.conf || echo 'FileDevice Yes' >> /etc/cups/cups-files.conf
lpstat -r 2>/dev/null | grep -q 'is running' || { mkdir -p /run/cups; /usr/sbin/cupsd; sleep 1; }
lpstat -p QST >/dev/null 2>&1 || lpadmin -p QST -E -v file:///dev/null
lpstat -d 2>/dev/null | grep -q QST || lpadmin -d QST
export QST_SFTP_FPT="ssh-ed25519 255 $(ssh-keygen -l -E sha256 -f /tmp/qst_sshd/host.pub | awk '{print $2}')"
# SMTP: die Tests haben ihren eigenen Empfänger (SmtpSink.vb); hier nur sein Zertifikat für STARTTLS
export QST_SMTP_PFX=/tmp/qst_sshd/smtp.pfx
[ -f $QST_SMTP_PFX ] || { openssl req -x509 -newkey rsa:2048 -nodes -subj /CN=localhost -days 3650 \
  -keyout /tmp/qst_sshd/smtp.key -out /tmp/qst_sshd/smtp.crt 2>/dev/null
  openssl pkcs12 -export -legacy -in /tmp/qst_sshd/smtp.crt -inkey /tmp/qst_sshd/smtp.key -out $QST_SMTP_PFX -passout pass:qst; }
# eigener HOME: Registry (~/.mono/registry) und DaysUsed-Datei der Tests bleiben getrennt vom Benutzer.
# Der Testläufer läuft im Installationsordner, so ist er der Programmordner (Application.StartupPath) der Programme.
export HOME=$(mktemp -d) TMPDIR=$(mktemp -d)
./install.sh "$HOME/QUISYTIME" >/dev/null
cp -r "$runner"/. "$HOME/QUISYTIME"/
rc=0
MONO_IOMAP=all LANG=de_DE.UTF-8 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$HOME/QUISYTIME/nunit3-console.exe" --inprocess \
  tests/bin/Debug/net48/QSYTIME.Tests.exe "$@" --result=$TMPDIR/TestResult.xml --labels=Before || rc=$?
python3 - <<PY
import xml.etree.ElementTree as E
r=E.parse('$TMPDIR/TestResult.xml').getroot()
print(f"{r.get('passed')} passed, {r.get('failed')} failed, {r.get('skipped')} skipped")
PY
exit $rc
