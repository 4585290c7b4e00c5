#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono in a virtual display. The tests
# run in the runner's own domain: Mono's unload of a test domain can wait forever on its threads.
set -eu
cd "$(dirname "$0")"
dotnet build -nologo -v q
cd bin/Debug/net48
rm -f results.xml
status=0
# A run that hangs prints its threads (SIGQUIT) after 20 minutes and is killed.
MONO_IOMAP=all LANG=fr_FR.UTF-8 xvfb-run -a -s "-screen 0 1400x1000x24" \
    timeout -s QUIT -k 30 1200 mono xunit.console.exe Simusat.Tests.dll -noshadow -noappdomain -parallel none -xml results.xml "$@" || status=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("results.xml").getroot().find("assembly")
print(f"Tests: {int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $status
