#!/usr/bin/env bash
# Starts the program against this machine's MariaDB (database D_TPV made from the schema).
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
bash "$here/scripts/services.sh"
export DISPLAY=${DISPLAY:-:99} MONO_IOMAP=all LANG=es_ES.UTF-8
dotnet build "$here/001_DTPV/src/DTPV.vbproj" -v q -clp:NoSummary
exec mono "$here/001_DTPV/src/bin/Debug/net48/DTPV.exe"
