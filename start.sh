#!/usr/bin/env bash
# Starts the program as a user would, from the working folder given (default: work/ here). Where
# that folder has no data/schedule.mdb, it is made from src/schedule.sql; the version server
# stand-in serves the folder's latest_version.txt (made as "2.0.0.0," where there is none) behind
# http_proxy. Runs under the display there is, or an Xvfb that it starts.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/tests/elrovo.Tests.vbproj" -nologo -v q >/dev/null
work=$(mkdir -p "${1:-$here/work}/data" && cd "${1:-$here/work}" && pwd)
cd "$work"
[ -f data/schedule.mdb ] || sqlite3 data/schedule.mdb ".read $here/src/schedule.sql"
[ -f latest_version.txt ] || echo "2.0.0.0," > latest_version.txt
. "$here/display.sh"
trap 'kill $pids 2>/dev/null || true' EXIT
port=${ELROVO_VERSION_PORT:-18766}
mono "$here/stubs/version_server/bin/Debug/net48/version_server.exe" "$port" "$work/latest_version.txt" &
pids="$pids $!"
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all FONTCONFIG_FILE=$here/fonts.conf mono "$here/src/bin/Debug/net48/elrovo.exe"
