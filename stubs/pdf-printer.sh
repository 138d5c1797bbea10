#!/usr/bin/env bash
# Stand-in for a printer (a device): Debian's CUPS with its PDF printer, set as the default queue.
# Printed pages come out as PDF files in ~/PDF, on Legal paper by default: Mono lays a page out in
# points, so the program's one-page report (about 960 units high) fits on Legal, not on A4.
# Needs the packages cups and printer-driver-cups-pdf.
set -eu
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
lpadmin -p PDF -o PageSize-default=Legal
