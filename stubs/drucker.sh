#!/usr/bin/env bash
# Stand-in for the printer: Debian's CUPS with the cups-pdf printer "PDF" as the default printer.
# Mono's System.Drawing prints through libcups to the default printer, and cups-pdf writes each page
# as a PDF into the Out folder of /etc/cups/cups-pdf.conf (Debian: ${HOME}/PDF of the user who
# prints, so /root/PDF for root). This script starts cupsd when it isn't running and adds the
# printer when it is missing. Packages: cups, printer-driver-cups-pdf (poppler-utils for pdftotext).
set -eu
laeuft() { LC_ALL=C lpstat -r 2>/dev/null | grep -q "scheduler is running"; }
if ! laeuft; then
  cupsd
  for i in $(seq 50); do laeuft && break; sleep 0.2; done
fi
if ! lpstat -p PDF >/dev/null 2>&1; then
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
fi
lpadmin -d PDF
lpstat -d
