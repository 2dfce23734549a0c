#!/bin/bash
# Builds every project of All.slnx, then runs each test assembly (bin/*.Tests.dll) under Mono with
# the xunit console runner; the last line printed is "N passed, N failed".
cd "$(dirname "$0")"
export MONO_IOMAP=all
if ! dotnet build All.slnx -nologo -v q -clp:ErrorsOnly; then
  echo "0 passed, 1 failed"; exit 1
fi
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
# One X server for the whole run: Xvfb picks a free display (-displayfd) and every test assembly gets it.
if command -v Xvfb >/dev/null; then
  XFD=$(mktemp)
  Xvfb -displayfd 3 -screen 0 1280x1024x24 -nolisten tcp 3>"$XFD" >/dev/null 2>&1 &
  XPID=$!
  trap 'kill $XPID; rm -f "$XFD"' EXIT
  for i in $(seq 100); do [ -s "$XFD" ] && break; sleep 0.1; done
  export DISPLAY=":$(cat "$XFD")"
fi
rm -rf bin/TestResults; mkdir -p bin/TestResults
for t in bin/*.Tests.dll; do
  [ -e "$t" ] || continue
  x="bin/TestResults/$(basename "$t" .dll).xml"
  # an assembly that hangs counts as failed, so that the run ends
  timeout -k 10 1200 mono "$RUNNER" "$t" -noshadow -xml "$x" || true
  [ -s "$x" ] || echo '<assemblies><assembly failed="1"/></assemblies>' > "$x"
done
python3 - <<'PY'
import glob, sys, xml.etree.ElementTree as ET
p = f = 0
for x in glob.glob('bin/TestResults/*.xml'):
    for a in ET.parse(x).getroot().iter('assembly'):
        p += int(a.get('passed', 0)); f += int(a.get('failed', 0)) + int(a.get('errors', 0))
print(f"{p} passed, {f} failed")
sys.exit(1 if f or not p else 0)
PY
