#!/bin/bash
# Builds the whole program and runs its tests under Mono (xunit console runner), against a fresh database and
# the site started by scripts/start-site.sh (stopped again at the end).
# Usage: bash scripts/test.sh
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build ZalsaNex.sln -nologo -v:q -clp:ErrorsOnly
bash db/create.sh
bash scripts/start-site.sh
trap 'bash scripts/start-site.sh stop' EXIT
RUNNER=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
set +e
mono "$RUNNER" tests/bin/ZalsaNex.Tests.dll -noshadow -xml tests/bin/resultados.xml
rc=$?
set -e
python3 - tests/bin/resultados.xml <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors') or 0)} failed, {a.get('skipped')} skipped")
PY
exit $rc
