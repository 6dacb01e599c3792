#!/usr/bin/env bash
# Starts the MelroTro loyalty service stand-in on 127.0.0.1:8089 (point the setting url_melrotro
# at http://127.0.0.1:8089/ws).
here=$(cd "$(dirname "$0")" && pwd)
if ! pgrep -f "stubs/melrotro/melrotro.py" >/dev/null; then
  (setsid python3 "$here/melrotro.py" >/dev/null 2>&1 < /dev/null &)
  sleep 0.5
fi
