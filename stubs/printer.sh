#!/usr/bin/env bash
# Printer stand-in: a printer is a device, so print jobs go to Debian's cups with printer-driver-cups-pdf,
# a default queue "PDF" that writes each job as a PDF file (in ~/PDF; pdftotext reads it back).
# Every print job of the program is PrintDialog then PrintDocument.Print(), which under Mono needs a queue.
set -e
DEBIAN_FRONTEND=noninteractive apt-get install -y -q cups printer-driver-cups-pdf poppler-utils >/dev/null
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
