#!/bin/sh
# Printer stand-in: CUPS with the cups-pdf virtual printer, named PDF and made the default.
# Each print job is written as a PDF into PDF/ in the printing user's home.
# Needs the Debian packages cups and printer-driver-cups-pdf.
set -e
cupsd
sleep 1
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
