#!/usr/bin/env bash
# Builds the program and its tests, starts the services they need, and runs the tests.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
bash "$here/scripts/services.sh"
export DISPLAY=${DTPV_DISPLAY:-:99} MONO_IOMAP=all LANG=es_ES.UTF-8
dotnet build "$here/tests/DTPV.Tests/DTPV.Tests.vbproj" -v q -clp:NoSummary
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
# Each test class runs in a process of its own, so no class sees windows another one left behind.
dir=$(mktemp -d)
set +e
# A class whose process dies before writing its result file runs once more; if it still writes
# none, the run fails and names it.
missing=
for c in $(grep -ho "^Public Class [A-Za-z_]*Tests" "$here"/tests/DTPV.Tests/*.vb | awk '{print $3}'); do
  for n in 1 2; do
    [ -f "$dir/$c.xml" ] || timeout 600 mono "$runner" "$here/tests/DTPV.Tests/bin/Debug/net48/DTPV.Tests.dll" -class "DTPV.Tests.$c" -parallel none -noappdomain -verbose -xml "$dir/$c.xml"
  done
  [ -f "$dir/$c.xml" ] || missing="$missing $c"
done
# The verdict is the runner's own result files: under Mono, finalizing leftover forms after a run
# can crash the process once every result is written.
python3 - "$dir" <<'PY'
import sys, glob, xml.etree.ElementTree as E
t = {"passed": 0, "failed": 0, "skipped": 0, "total": 0}
for f in sorted(glob.glob(sys.argv[1] + "/*.xml")):
    try:
        a = E.parse(f).getroot().find("assembly")
        for k in t: t[k] += int(a.get(k))
    except Exception:
        t["failed"] += 1; print("no results:", f)
print(f"{t['passed']} passed, {t['failed']} failed, {t['skipped']} skipped")
sys.exit(0 if t["failed"] == 0 and t["total"] > 0 else 1)
PY
r=$?
[ -z "$missing" ] || { echo "no result file from:$missing"; exit 1; }
exit $r
