#!/usr/bin/env bash
# Builds everything, runs the tests under Mono and ends with one line: "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
bash build.sh || { echo "0 passed, 1 failed"; exit 1; }
export MONO_IOMAP=all
mkdir -p out
bash tests/mariadb.sh start || echo "tests/mariadb.sh: the MariaDB server did not start" >&2
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: *//')
rm -f out/tests.xml
mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.dll \
    -noshadow -parallel none -xml out/tests.xml &
runner=$!
# Mono's runner can stay alive after it has written its results (a timer thread): end it then.
while kill -0 "$runner" 2>/dev/null; do
    if [ -s out/tests.xml ]; then sleep 10; kill "$runner" 2>/dev/null; break; fi
    sleep 1
done
wait "$runner" 2>/dev/null
bash tests/mariadb.sh stop
python3 - <<'PY'
import sys, xml.etree.ElementTree as ET
try:
    a = ET.parse('out/tests.xml').getroot().find('assembly')
    total, failed = int(a.get('total')), int(a.get('failed')) + int(a.get('errors'))
except Exception:
    total, failed = 1, 1
print(f"{total - failed} passed, {failed} failed")
sys.exit(1 if failed else 0)
PY
