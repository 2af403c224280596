#!/usr/bin/env bash
# Starts the program as its users do: MariaDB (standing in for MySQL), the relay in stubs/ and the printer queue
# are brought up if they are down, the database of db/ is loaded if it is missing, the program and the stand-ins
# are built, and ElleNia.exe runs from its own folder with the suite's arguments.
#   ./start.sh [user_name]     start the program (on the desktop, or under Xvfb with DISPLAY set)
#   ./start.sh --prepare       only bring up the servers and build (used by .ci/run)
set -euo pipefail
cd "$(dirname "$0")"
out=src/bin/Debug/net48

pgrep -x mariadbd >/dev/null || service mariadb start
mariadb -e "USE fentania" 2>/dev/null || mariadb < db/ellenia.sql
pgrep -x cupsd >/dev/null || service cups start
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -v cups-pdf:/ -E -m lsb/usr/cups-pdf/CUPS-PDF_opt.ppd

if [ "${1:-}" = --prepare ] || [ ! -f "$out/ElleNia.exe" ]; then
  dotnet build -nologo -v q src/ElleNia.vbproj
  dotnet build -nologo -v q stubs/MySqlRelay/MySqlRelay.vbproj
  dotnet build -nologo -v q stubs/WmsStandIn/WmsStandIn.vbproj
fi
if ! (echo > /dev/tcp/127.0.0.1/3307) 2>/dev/null; then
  nohup mono stubs/MySqlRelay/bin/Debug/net48/MySqlRelay.exe 3307 > /tmp/ellenia-relay.log 2>&1 &
  for _ in $(seq 50); do (echo > /dev/tcp/127.0.0.1/3307) 2>/dev/null && break; sleep 0.2; done
fi
[ "${1:-}" = --prepare ] && exit 0

cd "$out"
MONO_IOMAP=all LANG=pt_BR.UTF-8 exec mono ElleNia.exe 19832306 "${1:-usuario}"
