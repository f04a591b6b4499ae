#!/usr/bin/env bash
# Builds everything and runs all tests: the SQL Server stand-in on a free loopback port, the program's
# forms under Xvfb, the xunit console runner under Mono.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")" && pwd)
cd "$ROOT"
. scripts/sqlserver.sh
dotnet build -v q -nologo tests/NORSALIX.Tests >/dev/null || dotnet build -v q -nologo tests/NORSALIX.Tests
DATA=$(mktemp -d)
sqlserver_start "$DATA"
export NORSALIX_SQL="127.0.0.1,$SQL_PORT" LANG=zh_TW.UTF-8 MONO_IOMAP=all FONTCONFIG_FILE="$ROOT/scripts/fonts.conf"
cd tests/NORSALIX.Tests/bin/Debug/net48
# The runner sits beside the program, so Application.StartupPath is the program's folder as in use.
cp -u ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* .
# A home of the run's own: the prints' Desktop and the file dialog's last folder (~/.mono) start empty.
export HOME="$DATA/home" && mkdir -p "$HOME"
xvfb-run -a -s "-screen 0 1280x1024x24 -dpi 96" mono xunit.console.exe NORSALIX.Tests.dll -parallel none "$@" 2>&1 |
    grep --line-buffered -v -E -e 'Gtk-WARNING' -e "fallback 'C' locale" -e 'X locale modifiers' -e '^$' \
        -e '^X11 Error encountered' -e '^  (Error:|Request:|Resource ID:|Serial:|Hwnd:|Control:|Display:|at )'
