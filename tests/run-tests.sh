#!/usr/bin/env bash
# Runs the built NUnit tests under Xvfb with the French culture; prints "N passed, N failed" last.
set -uo pipefail
cd "$(dirname "$0")/.."
dll=tests/StaffManager.Tests/bin/Debug/net48/StaffManager.Tests.dll
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/nunit.consolerunner/3.16.3/tools/nunit3-console.exe"
export LANG=fr_FR.UTF-8 MONO_IOMAP=all
display=:$((90 + RANDOM % 100))
Xvfb "$display" -screen 0 1280x1024x24 >/dev/null 2>&1 &
xvfb=$!
trap 'kill $xvfb 2>/dev/null' EXIT
sleep 1
out=$(mktemp -d)
# Settings (Mono keeps user.config under XDG_DATA_HOME) live in this run's own folder.
export XDG_DATA_HOME="$out/data" XDG_CONFIG_HOME="$out/config"
DISPLAY=$display timeout 1500 mono "$runner" "$dll" --noheader --inprocess --work="$out" "$@"
rc=$?
python3 - "$out/TestResult.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    r = ET.parse(sys.argv[1]).getroot()
    print(f"{r.get('passed', 0)} passed, {r.get('failed', 0)} failed")
except Exception as e:
    print("0 passed, 1 failed"); sys.exit(1)
PY
exit $rc
