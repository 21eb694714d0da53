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
export MONO_IOMAP=all
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
set +e
rm -f $RUN/tests.xml
mono "$RUNNER" tests/bin/Tests.dll -parallel none -noshadow -xml $RUN/tests.xml
rc=$?
python3 - "$RUN/tests.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
import os
if not os.path.exists(sys.argv[1]): sys.exit(0)
r = ET.parse(sys.argv[1]).getroot().find('assembly')
print(f"tests: {r.get('passed')} passed, {int(r.get('failed')) + int(r.get('errors') or 0)} failed")
PY
exit $rc
