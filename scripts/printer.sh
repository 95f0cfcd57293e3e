#!/usr/bin/env bash
# Stand-in printer: CUPS with the cups-pdf virtual printer "PDF" as the default printer.
# What the program sends to My.Printer lands as a PDF in cups-pdf's Out folder: ~/PDF of the user
# who printed (/var/spool/cups-pdf/ANONYMOUS for anonymous jobs); pdftotext shows its text.
set -eu
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for _ in 1 2 3 4 5 6 7 8 9 10; do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
