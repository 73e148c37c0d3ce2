#!/bin/sh
# Host stand-in written for these sample programs: a PDF printer as the default printer (for
# 016_Printing). Needs Debian's cups and printer-driver-cups-pdf; the pages land in ~/PDF.
# Safe to run again: starts cupsd only when it is not running, adds the printer only once.
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
lpstat -d
