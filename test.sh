#!/usr/bin/env bash
# Baut Programm und Tests und führt die Tests unter Xvfb aus.
set -uo pipefail
cd "$(dirname "$0")"
. .ci/setup
export XDG_CONFIG_HOME="$(mktemp -d)"
export XDG_OPEN_LOG="$XDG_CONFIG_HOME/xdg-open.log"
dotnet build tests -v q -nologo || exit 1
# -noreset: sonst setzt sich der X-Server zurück, wenn sein letzter Client geht, und ein gerade
# startender Prozess bekommt keine Verbindung ("Could not open display").
timeout 1200 xvfb-run -a -s "-noreset -screen 0 1280x1024x24" dotnet test tests --no-build --results-directory "$XDG_CONFIG_HOME" --logger "trx;LogFileName=ergebnis.trx"
rc=$?
zahlen=$(grep -o '<Counters [^>]*' "$XDG_CONFIG_HOME/ergebnis.trx" 2>/dev/null)
echo "$(echo "$zahlen" | grep -o 'passed="[0-9]*"' | grep -o '[0-9]*') passed, $(echo "$zahlen" | grep -o 'failed="[0-9]*"' | grep -o '[0-9]*') failed"
exit $rc
