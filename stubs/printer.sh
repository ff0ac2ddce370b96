#!/usr/bin/env bash
# Stands in for a printer: starts this machine's CUPS scheduler and adds a cups-pdf queue named
# PDF as the default printer, so that ファイル → 印刷 and 印刷設定 print to PDF files
# (Debian's cups and printer-driver-cups-pdf; the files land in ~/PDF of the user who prints).
set -e
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
