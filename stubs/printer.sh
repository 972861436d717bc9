#!/usr/bin/env bash
# The stand-in for a real printer: CUPS from Debian's packages with a PDF queue "PDF" as the
# default printer, so that Print... runs and each printed page lands in a PDF in $HOME/PDF.
set -e
if ! command -v lpadmin >/dev/null || [ ! -e /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups cups-client printer-driver-cups-pdf ghostscript poppler-utils
fi
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 20); do lpstat -r >/dev/null 2>&1 && break; sleep 0.5; done
lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
lpadmin -d PDF
