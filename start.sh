#!/usr/bin/env bash
# Builds and starts NORSALIX: the SQL Server stand-in on a free loopback port over the data in .data/,
# then the program (under Xvfb when no display is set) with its server and update addresses pointed here.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
cd "$ROOT"
. scripts/sqlserver.sh
dotnet build -v q -nologo src >/dev/null || dotnet build -v q -nologo src
sqlserver_start "$ROOT/.data"
mkdir -p "$ROOT/.data/updates" "$HOME/Desktop"
OUT=src/bin/Debug/net48
sed -e "s|192\.168\.1\.109,4567|127.0.0.1,$SQL_PORT|" -e "s|203\.0\.113\.10,2433|127.0.0.1,$SQL_PORT|" \
    -e "s|https://update-server\.example/ERP/VALNOTRA-ERP/|file://$ROOT/.data/updates/|" src/App.config >"$OUT/NORSALIX.exe.config"
export LANG=zh_TW.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE="$ROOT/scripts/fonts.conf"
cd "$OUT"
if [ -n "${DISPLAY:-}" ]; then mono NORSALIX.exe; else xvfb-run -a -s "-screen 0 1280x1024x24 -dpi 96" mono NORSALIX.exe; fi
