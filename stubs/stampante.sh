#!/usr/bin/env bash
# Printer stand-in: a printer is a device and can't be had here, so Debian's cups with a cups-pdf
# printer ("PDF", printing into PDF files under ~/PDF) stands in for it. This starts cupsd and
# makes that printer the default. Needs the packages cups and printer-driver-cups-pdf; run as root.
set -eu
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for i in $(seq 50); do lpstat -r >/dev/null 2>&1 && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
