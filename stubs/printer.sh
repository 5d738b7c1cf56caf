#!/bin/sh
# Stand-in for the printer: a CUPS queue named PDF on Debian's cups-pdf driver, made the default
# printer, so that a print job becomes a PDF file in ~/PDF. Installs what is missing, starts cupsd
# when it isn't running and adds the queue.
set -e
if [ ! -x /usr/lib/cups/backend/cups-pdf ]; then
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups printer-driver-cups-pdf >/dev/null
fi
pgrep -x cupsd >/dev/null || cupsd
for i in 1 2 3 4 5 6 7 8 9 10; do lpstat -r | grep -q "is running" && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
