#!/usr/bin/env bash
# Mono previews a print only where a printer is installed: start CUPS and add a PDF printer
# (cups-pdf) as the default when there is none. A preview sends no job to it.
lpstat -d 2>/dev/null | grep -q "destination:" && exit 0
for i in 1 2 3 4 5 6 7 8 9 10; do
  pgrep -x cupsd >/dev/null || cupsd
  sleep 1
  lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd 2>/dev/null && lpadmin -d PDF && exit 0
done
echo "printer.sh: no printer could be added" >&2
exit 1
