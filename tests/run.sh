#!/bin/bash
# Builds SK1230 and runs its tests on a clean checkout: installs what is missing (Mono with
# Windows Forms and Shift_JIS, Xvfb, openbox for the README's start command, the fonts,
# PostgreSQL), starts the database stand-in and a virtual display, and runs the xunit suite with
# the console runner from the test output folder.
set -e
root=$(cd "$(dirname "$0")/.." && pwd)
missing=""
for p in mono-devel libmono-system-windows-forms4.0-cil libmono-i18n-cjk4.0-cil xvfb xauth openbox fonts-ipafont-gothic; do
    dpkg -s "$p" >/dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq --no-install-recommends $missing >/dev/null
fi
bash "$root/stubs/oracle-standin.sh" start
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:99
    xdpyinfo >/dev/null 2>&1 || { Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 2; }
fi
export MONO_IOMAP=all FONTCONFIG_FILE="$root/stubs/fonts.conf"
dotnet build "$root/tests/SK1230.Tests/SK1230.Tests.vbproj" -nologo -v q
out="$root/tests/SK1230.Tests/bin/Debug/net48"
mono "$out/xunit.console.exe" "$out/SK1230.Tests.dll" -noshadow -parallel none -xml "$out/results.xml"
python3 - "$out/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
