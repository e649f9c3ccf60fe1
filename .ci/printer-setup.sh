#!/usr/bin/env bash
# Printer for the print jobs and tests: CUPS with the cups-pdf queue "PDF" as the default printer.
# Installs cups and printer-driver-cups-pdf (plus libcups2, which Mono's System.Drawing.Printing loads),
# starts cupsd in the background without systemd, waits until it answers, adds the queue and makes it the default.
# A print to the queue writes a PDF into ~/PDF of the user who prints (cups-pdf's "Out ${HOME}/PDF").
set -euo pipefail
SUDO=; [ "$(id -u)" = 0 ] || SUDO=sudo
export DEBIAN_FRONTEND=noninteractive
$SUDO apt-get install -y --no-install-recommends cups cups-client printer-driver-cups-pdf libcups2 poppler-utils

# start the scheduler unless it already runs (cupsd without -f detaches on its own)
running() { lpstat -r 2>/dev/null | grep -q 'scheduler is running'; }
if ! running; then
  $SUDO mkdir -p /run/cups
  $SUDO cupsd
fi
for i in $(seq 1 30); do
  running && break
  sleep 1
done
running || { echo "cupsd did not start" >&2; exit 1; }

# the cups-pdf queue, enabled and accepting, as the default printer
if ! lpstat -p PDF >/dev/null 2>&1; then
  $SUDO lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
fi
$SUDO cupsenable PDF
$SUDO cupsaccept PDF
$SUDO lpadmin -d PDF
lpstat -d -p PDF
