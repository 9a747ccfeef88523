#!/usr/bin/env bash
# Builds the program, its stand-ins and its tests, then runs every test under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/elrovo.Tests.vbproj -nologo -v q
. ./display.sh
trap 'kill $pids 2>/dev/null || true' EXIT
export http_proxy=http://127.0.0.1:${ELROVO_VERSION_PORT:-18765} MONO_IOMAP=all FONTCONFIG_FILE=$PWD/fonts.conf
runner=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48)
rm -f tests/bin/results.xml
set +e
mono "$runner/xunit.console.exe" tests/bin/Debug/net48/elrovo.Tests.dll -noshadow -parallel none -xml tests/bin/results.xml "$@"
rc=$?
set -e
python3 - <<'PY'
import xml.etree.ElementTree as ET
a = ET.parse("tests/bin/results.xml").getroot().find("assembly")
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
PY
exit $rc
