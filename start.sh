#!/usr/bin/env bash
# Starts the program: builds it if needed, then runs PrineRa.exe with Mono from the working folder run/
# (under $DISPLAY, or under Xvfb when there is no display).
set -uo pipefail
cd "$(dirname "$0")"
export PRINERA_DB_KEEP=1
. ./setup.sh
[ -f src/bin/Debug/net48/PrineRa.exe ] || dotnet build src/PrineRa.vbproj -nologo -v q
mkdir -p run && cp Config.txt 'run/D:\Sistema\MELDETRO\Config.txt' && cd run
exe=../src/bin/Debug/net48/PrineRa.exe
if [ -n "${DISPLAY:-}" ]; then mono "$exe"; else xvfb-run -a -s "-screen 0 1280x1024x24" mono "$exe"; fi
