#!/usr/bin/env bash
# Stand-in for a printer: starts CUPS and makes its PDF printer (cups-pdf) the default queue.
# Printed pages land as PDF files in ~/PDF of the user who prints.
set -eu
pgrep -x cupsd > /dev/null || /usr/sbin/cupsd
for i in $(seq 1 50); do lpstat -r > /dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E 2> /dev/null
lpadmin -d PDF
