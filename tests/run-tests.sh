#!/usr/bin/env bash
# Runs the built NUnit tests under Xvfb with the French culture, one process per fixture (the program keeps
# its state in shared fields and default form instances); prints "N passed, N failed" last.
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
fixtures=${FIXTURES:-$(grep -ho "^Public Class [A-Za-z]*Tests" tests/StaffManager.Tests/*.vb | awk '{print $3}' | sort)}
passed=0; failed=0; rc=0
for fixture in $fixtures; do
  # A fixture whose process hangs or dies (Mono's X11 layer is not thread safe, and the program updates its
  # windows from worker threads) is run once more; a failed assertion is not.
  for try in 1 2; do
    out=$(mktemp -d)
    # Settings (Mono keeps user.config under XDG_DATA_HOME) live in this run's own folder, and so does the
    # home whose Desktop Mono's file dialogs open first (they stop on a message when it is missing).
    mkdir -p "$out/home/Desktop"
    HOME="$out/home" XDG_DATA_HOME="$out/data" XDG_CONFIG_HOME="$out/config" DISPLAY=$display timeout 300 \
      mono "$runner" "$dll" --noheader --inprocess --work="$out" --where "class == StaffManager.$fixture" "$@"
    # The runner writes TestResult.xml as it starts: only one with the counts is a result.
    grep -q ' passed=' "$out/TestResult.xml" 2>/dev/null && break
    echo "$fixture: no result (hang or crash), try $try"
  done
  read p f < <(python3 - "$out/TestResult.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    r = ET.parse(sys.argv[1]).getroot()
    print(r.attrib['passed'], r.attrib['failed'])
except Exception:
    print(0, 1)
PY
)
  [ "$f" = 0 ] || rc=1
  passed=$((passed + p)); failed=$((failed + f))
done
echo "$passed passed, $failed failed"
exit $rc
