#!/usr/bin/env bash
# Starts CUPS and makes cups-pdf (Debian's printer-driver-cups-pdf) the default printer: Mono's print
# preview refuses to open without a printer. PDFs land in ~/PDF.
pgrep -x cupsd >/dev/null || cupsd || exit 1
for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd || exit 1
lpadmin -d PDF
