#!/usr/bin/env bash
# Starts the program with its stand-ins: the scanner on COM1 (stubs/scanner, stubs/cable) and the
# audio library (stubs/Bass). Uses $DISPLAY, or starts Xvfb on :99 when there is none.
#   bash start.sh [model] [firmware]      e.g. bash start.sh BC125AT "Version 1.03.02"
set -euo pipefail
cd "$(dirname "$0")"
model=${1:-UBC125XLT}
firmware=${2:-Version 1.03.01}
dotnet build src/App.vbproj -nologo -v q
app=$(pwd)/src/bin/Debug/net48
dotnet build stubs/scanner/Scanner.vbproj -nologo -v q -o "$app/scanner"
bash stubs/scanner/line.sh "$app" "$model" "$firmware" "$app/scanner.log"
trap 'kill $(cat "$app/line.pids") 2>/dev/null; [ -z "${xvfb:-}" ] || kill $xvfb' EXIT
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1600x1000x24 & xvfb=$!
    export DISPLAY=:99
fi
cd "$app"
LD_PRELOAD="$app/libptyioctl.so" MONO_IOMAP=all mono Scan125.exe
