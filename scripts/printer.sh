#!/bin/bash
# The default printer: CUPS' PDF printer, which writes each job as a PDF into $HOME/PDF.
set -e
pgrep -x cupsd > /dev/null || cupsd
if ! lpstat -p PDF > /dev/null 2>&1; then
  lpadmin -p PDF -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd -E
fi
lpoptions -d PDF > /dev/null
