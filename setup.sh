#!/usr/bin/env bash
# Installs the Debian packages that the program, its tests and its stand-ins need, starts CUPS and
# makes a cups-pdf queue the default printer when there is none. Safe to run again.
set -euo pipefail
need=""
for p in mono-complete libmono-sqlite4.0-cil xvfb cups printer-driver-cups-pdf xdg-utils; do
  dpkg-query -W -f='${Status}' "$p" 2>/dev/null | grep -q "ok installed" || need="$need $p"
done
if [ -n "$need" ]; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y $need
fi
pgrep -x cupsd >/dev/null || cupsd
for _ in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
if ! lpstat -d 2>/dev/null | grep -q "system default destination:"; then
  lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
  lpadmin -d PDF
fi
