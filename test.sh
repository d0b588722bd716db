#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Mono on a virtual display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/QUATATIX.Tests -c Release -nologo -v q
dotnet build stubs/Gateway -c Release -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.22.0/tools/nunit3-console.exe"
out=tests/QUATATIX.Tests/bin/Release/net48
status=0
# Mono keeps its file dialogs' last folder under the home folder, so the tests get a home of their own.
home=$(mktemp -d); trap 'rm -rf "$home"' EXIT
HOME="$home" MONO_IOMAP=all xvfb-run -a mono "$runner" "$out/QUATATIX.Tests.dll" --inprocess --work="$out" || status=$?
python3 - "$out/TestResult.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
run = ET.parse(sys.argv[1]).getroot()
print(f"{run.get('passed')} passed, {run.get('failed')} failed, {run.get('skipped')} skipped")
PY
exit $status
