#!/bin/bash
# Stand-in for the printer (a device): installs CUPS and sets up a default queue,
# H2507MTB, that writes each job it prints to a file (H2507MTB_PRINTER_FILE,
# /var/spool/h2507mtb/print.out unless set).
set -e
OUT=${H2507MTB_PRINTER_FILE:-/var/spool/h2507mtb/print.out}
command -v cupsd >/dev/null || { apt-get update -qq; DEBIAN_FRONTEND=noninteractive apt-get install -y -qq cups cups-client cups-bsd; }
grep -q '^FileDevice Yes' /etc/cups/cups-files.conf || echo 'FileDevice Yes' >> /etc/cups/cups-files.conf
mkdir -p "$(dirname "$OUT")"
chmod 777 "$(dirname "$OUT")"
pgrep -x cupsd >/dev/null || cupsd
for i in $(seq 1 20); do lpstat -r 2>/dev/null | grep -q 'is running' && break; sleep 0.5; done
lpadmin -p H2507MTB -E -v "file://$OUT" -m drv:///sample.drv/generic.ppd
lpadmin -d H2507MTB
