#!/usr/bin/env bash
# Starts socat, the program and the stand-in scale (stubs/scale) on the display in DISPLAY.
#   bash stubs/start.sh [MODEL [WEIGHT [FAT]]]      (DC-320 62.4 21.5 unless given)
# In 接続 > 通信の設定 enter /tmp/quavelor-pc as the port. The scale runs in this terminal: in
# 通常モード each Enter makes it measure. Ctrl+C ends all three.
set -eu
cd "$(dirname "$0")/.."
dotnet build stubs/scale/Scale.vbproj -nologo -v quiet
dotnet build src/QuaveLor.vbproj -nologo -v quiet
rm -f /tmp/quavelor-pc /tmp/quavelor-scale
socat pty,raw,echo=0,link=/tmp/quavelor-pc pty,raw,echo=0,link=/tmp/quavelor-scale &
pids=$!
trap 'kill $pids 2>/dev/null || true' EXIT
while [ ! -e /tmp/quavelor-scale ]; do sleep 0.1; done
MONO_IOMAP=all mono src/bin/Debug/net48/QuaveLor.exe &
pids="$pids $!"
mono stubs/scale/bin/Debug/net48/Scale.exe /tmp/quavelor-scale "${1:-DC-320}" "${2:-62.4}" "${3:-21.5}"
