#!/usr/bin/env bash
# Builds the program and its tests, starts the services they need, and runs the tests.
set -e
here=$(cd "$(dirname "$0")/.." && pwd)
bash "$here/scripts/services.sh"
export DISPLAY=:99 MONO_IOMAP=all LANG=es_ES.UTF-8
dotnet build "$here/tests/DTPV.Tests/DTPV.Tests.vbproj" -v q -clp:NoSummary
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
res=$(mktemp --suffix=.xml)
set +e
mono "$runner" "$here/tests/DTPV.Tests/bin/Debug/net48/DTPV.Tests.dll" -parallel none -noappdomain -xml "$res"
rc=$?
set -e
python3 - "$res" <<'PY'
import sys, xml.etree.ElementTree as E
a = E.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
