#!/bin/bash
# Stand-in for the printer: starts cupsd and makes a PostScript file queue, tenpo, the default
# printer. Printed pages land in /var/tmp/frmtenpo-print.ps.
set -e
grep -q '^FileDevice Yes' /etc/cups/cups-files.conf || echo 'FileDevice Yes' >> /etc/cups/cups-files.conf
mkdir -p /run/cups
running() { lpstat -r 2>/dev/null | grep -q 'is running'; }
running || /usr/sbin/cupsd
for i in $(seq 50); do running && break; sleep 0.2; done
lpadmin -p tenpo -E -v file:///var/tmp/frmtenpo-print.ps -m drv:///sample.drv/generic.ppd -o PageSize=A4
lpadmin -d tenpo
