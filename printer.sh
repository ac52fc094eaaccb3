#!/usr/bin/env bash
# Mono previews a print only where a printer is installed: start CUPS and add a PDF printer
# (cups-pdf) as the default when there is none. A preview sends no job to it.
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5; do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
if ! lpstat -d 2>/dev/null | grep -q "destination:"; then
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null
  lpadmin -d PDF
fi
