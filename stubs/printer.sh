#!/usr/bin/env bash
# The printer's stand-in: CUPS with the cups-pdf printer, from Debian's cups and
# printer-driver-cups-pdf. Starts cupsd if it does not run and makes "PDF" the default printer;
# what is printed lands as a PDF in ~/PDF.
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r 2>/dev/null | grep -q "is running" && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_noopt.ppd -E
lpadmin -d PDF
