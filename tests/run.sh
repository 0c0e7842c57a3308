#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono inside a virtual X display.
# Extra arguments go to the xunit console runner (e.g. -class ScreenNet.Tests.FileTest).
set -eu
cd "$(dirname "$0")/.."
dotnet build tests/ScreenNet.Tests/ScreenNet.Tests.vbproj -v q -nologo
cd tests/ScreenNet.Tests/bin/Debug/net48
rm -f ScreenNet.ini xunit.console.ini risultati.xml
set +e
MONO_IOMAP=all timeout 1200 xvfb-run -a -s "-screen 0 1280x1024x24" bash -c 'openbox & sleep 1; mono xunit.console.exe ScreenNet.Tests.dll -noappdomain -xml risultati.xml "$@"' run "$@"
rc=$?
set -e
[ -f risultati.xml ] && python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse('risultati.xml').getroot().find('assembly')
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors'))} failed, {a.get('skipped')} skipped")
PY
exit $rc
