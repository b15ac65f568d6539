#!/usr/bin/env bash
# Builds the solution and runs every test project under Mono (windows under Xvfb, its display looked for from a
# random number so that runs side by side on one machine do not meet), each with HOME a new empty folder so that
# every run is a first start; prints one closing line "N passed, N failed" and exits non-zero on any failure.
set -u
cd "$(dirname "$0")/.."
export MONO_IOMAP=all
dotnet build NorlaVio.sln -v q -nologo || { echo "0 passed, 1 failed"; exit 1; }
runner=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
out=$(mktemp -d)
status=0
for proj in $(dotnet sln NorlaVio.sln list | grep "^tests/" | tr '\\' /); do
  name=$(basename "${proj%.*}")
  dll=$(dirname "$proj")/bin/Debug/$name.dll
  [ -f "$dll" ] || { echo "missing $dll"; status=1; continue; }
  mkdir "$out/$name.home"
  HOME="$out/$name.home" timeout 1500 xvfb-run -a -n $((100 + RANDOM % 800)) mono "$runner" "$dll" -noshadow -xml "$out/$name.xml" || status=1
done
python3 - "$out" <<'PY' || status=1
import sys, glob, xml.etree.ElementTree as ET
p = f = 0
for x in glob.glob(sys.argv[1] + '/*.xml'):
    for a in ET.parse(x).getroot().iter('assembly'):
        p += int(a.get('passed', 0)); f += int(a.get('failed', 0)) + int(a.get('errors', 0))
print(f"{p} passed, {f} failed")
sys.exit(1 if f or not p else 0)
PY
exit $status
