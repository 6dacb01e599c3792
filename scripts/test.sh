#!/usr/bin/env bash
# Builds the program and its tests, starts the services they need, and runs the tests.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
bash "$here/scripts/services.sh"
export DISPLAY=${DTPV_DISPLAY:-:99} MONO_IOMAP=all LANG=es_ES.UTF-8
dotnet build "$here/tests/DTPV.Tests/DTPV.Tests.vbproj" -v q -clp:NoSummary
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
res=$(mktemp --suffix=.xml)
set +e
timeout 1500 mono "$runner" "$here/tests/DTPV.Tests/bin/Debug/net48/DTPV.Tests.dll" -parallel none -noappdomain -verbose -xml "$res"
rc=$?
set -e
# The verdict is the runner's own result file: under Mono, finalizing leftover forms after the run
# can crash the process once every result is written.
python3 - "$res" "$rc" <<'PY'
import sys, xml.etree.ElementTree as E
try:
    a = E.parse(sys.argv[1]).getroot().find("assembly")
except Exception:
    print("0 passed, 1 failed (no results; runner exit code %s)" % sys.argv[2]); sys.exit(1)
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
sys.exit(0 if int(a.get("failed")) == 0 and int(a.get("errors") or 0) == 0 and int(a.get("total")) > 0 else 1)
PY
