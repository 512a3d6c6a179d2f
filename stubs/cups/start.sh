#!/usr/bin/env bash
# Printers for the print jobs (stand in for the Windows printers the program lists, chooses per output kind and
# makes the default during a run): Debian's CUPS with two virtual PDF printers (cups-pdf), PDF-Card and
# PDF-Envelope. Each writes what it prints as a PDF into /var/tmp/bizcardpro-print/<printer>/.
# Each start makes PDF-Envelope the default (lpoptions -d, as the WMI stand-in's SetDefaultPrinter does).
# Usage: bash stubs/cups/start.sh   (run as root; calling it while CUPS runs is fine)
set -euo pipefail
D=/var/tmp/bizcardpro-print
mkdir -p "$D"
running() { [ "$(LC_ALL=C lpstat -r 2>/dev/null)" = "scheduler is running" ]; }
if ! running; then
  cupsd </dev/null >>"$D/start.log" 2>&1   # the daemon keeps no caller's output open
  for i in $(seq 50); do running && break; sleep 0.2; done
  running || { echo "cups/start.sh: cupsd did not start" >&2; tail -20 /var/log/cups/error_log >&2; exit 1; }
fi
for p in PDF-Card PDF-Envelope; do
  mkdir -p "$D/$p"
  printf 'Out %s\nLabel 2\n' "$D/$p" >"/etc/cups/cups-pdf-$p.conf"   # Label 2: each file named with its job number too
  lpadmin -p "$p" -E -v "cups-pdf:/$p" -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd >>"$D/start.log" 2>&1
done
lpoptions -d PDF-Envelope >/dev/null
echo "cups/start.sh: printers $(lpstat -e | tr '\n' ' ')($(lpstat -d))"
