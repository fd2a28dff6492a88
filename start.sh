#!/usr/bin/env bash
# Starts one program with its stand-ins: ./start.sh 001_download   or   ./start.sh 002_psplaybyvoice
# Without a DISPLAY it starts Xvfb on :99 (screenshots: DISPLAY=:99 import -window root shot.png).
set -eu
top=$(cd "$(dirname "$0")" && pwd)
part=${1:?which program: 001_download or 002_psplaybyvoice}
case $part in
  001*) exe=$top/001_download/src/bin/Debug/net48/download.exe ;;
  002*) exe=$top/002_psplaybyvoice/src/bin/Debug/net48/psplaybyvoice.exe ;;
  *) echo "unknown program $part" >&2; exit 2 ;;
esac
[ -f "$exe" ] && [ -f "$top/stubs/native/libuser32.so" ] || "$top/build.sh"
export MONO_IOMAP=all LD_LIBRARY_PATH=$top/stubs/native${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :99 -screen 0 1024x768x24 >/dev/null 2>&1 & export DISPLAY=:99; sleep 1
fi
case $part in
  002*)
    # The date server answers in place of the time server; the game client's preferences file
    # goes into the client folder that the install record names, when it has none.
    port=${DATE_SERVER_PORT:-8089}
    python3 "$top/stubs/dateserver/dateserver.py" "$port" & server=$!
    trap 'kill $server' EXIT
    export http_proxy=http://127.0.0.1:$port
    client=${XDG_DATA_HOME:-$HOME/.local/share}/1865487780
    mkdir -p "$client"
    [ -f "$client/Preferences.ini" ] || cp "$top/stubs/gameclient/Preferences.ini" "$client/" ;;
esac
cd "$(dirname "$exe")" && mono "$exe"
