#!/usr/bin/env bash
# Stand-in for the printer: starts Debian's CUPS (cupsd) with a cups-pdf printer named PDF as the
# default destination, so what the program prints becomes a PDF file under ~/PDF (cups-pdf's Out
# folder, in the home of the user who prints).
set -eu
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
lpoptions -d PDF >/dev/null
