#!/usr/bin/env bash
# Starts the Cash Cube stand-in on 127.0.0.1:5800 (the default of the setting puerto_cash_cube).
here=$(cd "$(dirname "$0")" && pwd)
if ! pgrep -f "stubs/cashcube/cashcube.py" >/dev/null; then
  (setsid python3 "$here/cashcube.py" >/dev/null 2>&1 < /dev/null &)
  sleep 0.5
fi
