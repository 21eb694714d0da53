#!/bin/bash
# Builds everything, starts the database, the service host and Xvfb, runs the tests under Mono,
# and stops what it started.
set -e
source "$(dirname "${BASH_SOURCE[0]}")/services.sh"
cd "$ROOT"
dotnet build HRSuite.slnx -nologo -v q
trap stop_all EXIT
start_db
start_ws
start_xvfb
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
set +e
rm -f $RUN/tests.xml
# Mono's runner can hang at exit after the run (finalizing the test domain): once the results are
# written it gets a little while to exit, then it is stopped; the results decide the exit code.
mono "$RUNNER" tests/bin/Tests.dll -parallel none -noshadow -xml $RUN/tests.xml &
runner=$!
while kill -0 $runner 2>/dev/null && [ ! -s $RUN/tests.xml ]; do sleep 2; done
for _ in $(seq 15); do kill -0 $runner 2>/dev/null || break; sleep 2; done
kill $runner 2>/dev/null
wait $runner 2>/dev/null
python3 - "$RUN/tests.xml" <<'PY'
import sys, os, xml.etree.ElementTree as ET
if not os.path.exists(sys.argv[1]):
    print("tests: no results"); sys.exit(1)
r = ET.parse(sys.argv[1]).getroot().find('assembly')
failed = int(r.get('failed')) + int(r.get('errors') or 0)
print(f"tests: {r.get('passed')} passed, {failed} failed")
sys.exit(1 if failed else 0)
PY
