#!/usr/bin/env bash
# Starts the program: builds it, brings up its MariaDB (src/Database/startdb.sh, data in run/db),
# then runs the exe under Mono (under Xvfb where there is no display).
set -e
cd "$(dirname "$0")"
dotnet build src/NorsaTorNET.vbproj -nologo -v q
bash src/Database/startdb.sh "$PWD/run/db"
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :98 -screen 0 1600x1000x24 >/dev/null 2>&1 &
  export DISPLAY=:98
  sleep 1
fi
cd src/bin/Debug/net48
# The program is written for a Thai Windows: Thai culture, Buddhist-era dates.
MONO_IOMAP=all LANG=th_TH.UTF-8 exec mono NorsaTorNET.exe
