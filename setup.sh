#!/usr/bin/env bash
# Installs what the program, its stand-ins and its tests need on a new machine (Mono, its
# Windows Forms, SQLite and CJK encodings, Xvfb, a Japanese font), then restores the NuGet packages.
set -euo pipefail
cd "$(dirname "$0")"
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-data4.0-cil libmono-sqlite4.0-cil libmono-i18n4.0-all libmono-system-xml-linq4.0-cil sqlite3 xvfb xauth fonts-ipafont-gothic"
missing=$(for p in $packages; do dpkg -s "$p" >/dev/null 2>&1 || echo "$p"; done)
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $missing
fi
dotnet restore tests/elrovo.Tests.vbproj
