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
# Mono's file dialogs open on the desktop folder and stop on a missing one (the export tests save through them).
mkdir -p "$HOME/Desktop"
RUNNER=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe)
set +e
# Mono's runner can crash or hang while it unloads the test domain after the last test, before it
# writes its summary; so the results are read from its JSON stream as the tests finish, and the
# runner is stopped once every test class (a collection each) has finished, or after ten minutes
# without a word in the middle of a test (a dialog left open); a run that stopped before every class
# finished fails and names the classes that did not.
python3 - "$RUNNER" <<'PY'
import glob, json, re, subprocess, sys, threading, queue, time
classes = set()
for f in glob.glob("tests/*.vb"):
    text = open(f, encoding="utf-8-sig").read()
    if re.search(r"<(Fact|Theory)", text): classes.update(re.findall(r"^Public Class (\w+)", text, re.M))
finished = set()
p = subprocess.Popen(["mono", sys.argv[1], "tests/bin/Tests.dll", "-parallel", "none", "-noshadow", "-json"],
                     stdout=subprocess.PIPE, stderr=subprocess.STDOUT, text=True, errors="replace")
lines = queue.Queue()
threading.Thread(target=lambda: [lines.put(l) for l in p.stdout] and None or lines.put(None), daemon=True).start()
passed = failed = skipped = 0
name, last = "", ""
while True:
    try:
        line = lines.get(timeout=600)
    except queue.Empty:
        break
    if line is None:
        break
    try:
        m = json.loads(line)
    except ValueError:
        continue
    last = m.get("message", "")
    if last == "testStarting": name = m.get("testName", "")
    elif last == "testPassed": passed += 1
    elif last == "testSkipped": skipped += 1
    elif last == "testCollectionFinished":
        finished.add(m.get("collectionName", "").rsplit(".", 1)[-1])
        if classes <= finished: break
    elif last == "testFailed":
        failed += 1
        print(f"    {name} [FAIL]\n      " + " ".join(m.get("errorMessages") or [m.get("message", "")])[:2000].replace("\n", "\n      "))
p.kill()
if classes - finished:
    print(f"runner stopped (after {name}) before these test classes finished: " + ", ".join(sorted(classes - finished)))
print(f"tests: {passed} passed, {failed} failed" + (f", {skipped} skipped" if skipped else ""))
sys.exit(1 if failed or not passed or classes - finished else 0)
PY
