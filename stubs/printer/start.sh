#!/bin/bash
# Stands in for the office's printers: a PDF printer. Starts CUPS (Debian's cups) when it is not running and
# adds the queue "PDF" of Debian's printer-driver-cups-pdf when it is missing, made the default printer. Each
# job lands as a PDF in the folder that cups-pdf.conf's Out names: the script sets it to printer/ under the SQL
# stand-in's data folder, and prints that folder.
#
# Usage: stubs/printer/start.sh
# Environment:
#   BRATENO_SQL_DATA   the SQL stand-in's data folder (default /tmp/brateno-sqlserver)
set -e
# cupsd and lpadmin live in /usr/sbin, which a plain user's PATH may lack; both need root.
export PATH="$PATH:/usr/sbin:/sbin"
sudo=""
if [ "$(id -u)" != 0 ]; then sudo=sudo; fi

out=${BRATENO_SQL_DATA:-/tmp/brateno-sqlserver}/printer
queue=PDF
mkdir -p "$out"
running() { [ "$(LC_ALL=C lpstat -r 2>/dev/null)" = "scheduler is running" ]; }

if ! running; then
    # Its output is closed, so that a caller reading this script's output does not wait for the daemon.
    $sudo cupsd </dev/null >/dev/null 2>&1
    for i in $(seq 1 40); do
        if running; then break; fi
        sleep 0.25
    done
    running || { echo "CUPS did not start; see /var/log/cups/error_log" >&2; exit 1; }
fi
if ! grep -qxF "Out $out" /etc/cups/cups-pdf.conf; then
    $sudo sed -i "s|^#\?Out .*|Out $out|" /etc/cups/cups-pdf.conf
fi
if ! lpstat -p "$queue" >/dev/null 2>&1; then
    $sudo lpadmin -p "$queue" -v cups-pdf:/ -E -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd
fi
if [ "$(LC_ALL=C lpstat -d 2>/dev/null)" != "system default destination: $queue" ]; then
    $sudo lpoptions -d "$queue" >/dev/null
fi
echo "$out"
