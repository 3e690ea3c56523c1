#!/usr/bin/env bash
# Startet den Kfz-Rechner unter Mono; ohne DISPLAY unter xvfb-run.
set -euo pipefail
cd "$(dirname "$0")"
. .ci/setup
dotnet build src -v q -nologo
exe=src/bin/Debug/net48/KfzEigenverbrauch.exe
if [ -n "${DISPLAY:-}" ]; then exec mono "$exe"; else exec xvfb-run -a -s "-noreset -screen 0 1280x1024x24" mono "$exe"; fi
