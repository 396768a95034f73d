#!/bin/bash
# Starts, in the background, what the program reaches on this machine (README "Stand-ins"): an X
# display when none is set, the CUPS PDF printer, and the SQL Server stand-in on 127.0.0.1.
# Usage: source stubs/services.sh DATADIR  (sets DISPLAY; SQL_PORT defaults to 1433)
root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
data="${1:-$root/run/data}"
mkdir -p "$data"
export MONO_IOMAP=all
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    export DISPLAY=:99
    sleep 1
fi
if [ "$(id -u)" = 0 ] && ! lpstat -p PDF >/dev/null 2>&1; then
    pgrep -x cupsd >/dev/null || /usr/sbin/cupsd
    sleep 1
    lpadmin -p PDF -v cups-pdf:/ -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd -E && lpadmin -d PDF
fi
SQL_PORT="${SQL_PORT:-1433}"
if [ -f "$root/stubs/SqlServer/bin/Release/net48/SqlServer.exe" ] && ! (echo > /dev/tcp/127.0.0.1/$SQL_PORT) 2>/dev/null; then
    mono "$root/stubs/SqlServer/bin/Release/net48/SqlServer.exe" "$SQL_PORT" "$data" > "$data/sqlserver.log" 2>&1 &
    for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/$SQL_PORT) 2>/dev/null && break; sleep 0.2; done
fi
