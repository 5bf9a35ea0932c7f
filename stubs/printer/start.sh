#!/usr/bin/env bash
# Stands in for the printer a Windows store machine has installed: starts CUPS (cupsd, in the background) when none
# answers and adds the PDF printer of printer-driver-cups-pdf as "PDF", the default, so that the program's printer
# lists (PrinterSettings.InstalledPrinters, which Mono reads from CUPS) hold it; a job printed to it becomes a PDF in
# ~/PDF of the user who printed (cups-pdf's Out in /etc/cups/cups-pdf.conf). Run it as root; it waits until lpstat
# lists the printer.
set -euo pipefail
running() { lpstat -r 2>/dev/null | grep -q "is running"; }
if ! running; then
  mkdir -p /run/cups
  cupsd
fi
for _ in $(seq 1 50); do running && break; sleep 0.2; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpstat -d 2>/dev/null | grep -q ": PDF$" || lpadmin -d PDF
for _ in $(seq 1 50); do
  if lpstat -p PDF >/dev/null 2>&1; then exit 0; fi
  sleep 0.2
done
echo "CUPS does not list the PDF printer (see /var/log/cups/error_log)" >&2
exit 1
