#!/usr/bin/env bash
# Starts the stand-ins this program runs on here (see README):
# - the serial device: Debian's socat makes a pseudo-terminal pair, the program's end at
#   /dev/ttyACM0 and the device's end at /tmp/serialport-device; modemlines.so, built here from
#   modemlines.c, is what mono loads (LD_PRELOAD) to give that pair the modem lines and the
#   character format of a serial line;
# - the printer: Debian's cups with one default queue, StandIn, whose jobs are kept as sent in
#   /var/spool/cups (d<job>-001).
# Running it again leaves what already runs as it is.
set -e
here=$(cd "$(dirname "$0")" && pwd)

gcc -shared -fPIC -O2 -o "$here/modemlines.so" "$here/modemlines.c" -ldl

for i in $(seq 50); do
    if ! pgrep -f "link=/dev/ttyACM0" > /dev/null; then
        setsid socat pty,rawer,echo=0,link=/dev/ttyACM0 pty,rawer,echo=0,link=/tmp/serialport-device < /dev/null > /dev/null 2>&1 &
    fi
    [ -e /dev/ttyACM0 ] && [ -e /tmp/serialport-device ] && break
    sleep 0.1
done

grep -q '^FileDevice Yes' /etc/cups/cups-files.conf || echo 'FileDevice Yes' >> /etc/cups/cups-files.conf
grep -q '^PreserveJobFiles Yes' /etc/cups/cupsd.conf || echo 'PreserveJobFiles Yes' >> /etc/cups/cupsd.conf
# The scheduler takes a moment to start and to answer.
for i in $(seq 100); do
    pgrep -x cupsd > /dev/null || cupsd
    lpadmin -p StandIn -E -v file:///dev/null -m drv:///sample.drv/generic.ppd 2> /dev/null && break
    sleep 0.1
done
lpadmin -d StandIn
