#!/bin/bash
# Stand-in for a printer (a device): a CUPS queue named PDF, made the default printer, that writes each
# print job to a PDF file (Debian's cups-pdf). Mono's PrintDocument prints through CUPS, so the invoices
# (SimplePrint), the print previews and the printer lists (PrinterSettings.InstalledPrinters) all use it;
# with no CUPS queue, Mono's printing and previews throw "No printers are installed".
# The printed pages land in ~/PDF of the user who prints (the "Out" line of /etc/cups/cups-pdf.conf),
# one file per job, e.g. ~/PDF/Untitled___1__enable-job_3.pdf.
# Run as root: bash stubs/printer/setup.sh. It installs cups and printer-driver-cups-pdf when missing,
# starts cupsd when it isn't running and adds the queue; run it again after a restart.
set -e
if ! command -v cupsd >/dev/null || [ ! -e /usr/lib/cups/backend/cups-pdf ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y --no-install-recommends cups printer-driver-cups-pdf
fi
pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
for TempTry in $(seq 1 20); do
    lpstat -r 2>/dev/null | grep -q "is running" && break
    sleep 0.5
done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF
