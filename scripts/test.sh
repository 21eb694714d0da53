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
# Mono's GDI+ (libgdiplus) can also abort the runner now and then with a native crash while it frees
# a font (a double free in GdipDeleteFont); the crash is printed, and the classes that had not
# finished run once more in a new runner, on a database and service host started afresh.
python3 - "$RUNNER" <<'PY'
import collections, glob, json, re, subprocess, sys, threading, queue, time
classes = set()
for f in glob.glob("tests/*.vb"):
    text = open(f, encoding="utf-8-sig").read()
    if re.search(r"<(Fact|Theory)", text): classes.update(re.findall(r"^Public Class (\w+)", text, re.M))
finished = set()
results = {}
def run(args):
    p = subprocess.Popen(["mono", sys.argv[1], "tests/bin/Tests.dll", "-parallel", "none", "-noshadow", "-json"] + args,
                         stdout=subprocess.PIPE, stderr=subprocess.STDOUT, text=True, errors="replace")
    lines = queue.Queue()
    threading.Thread(target=lambda: [lines.put(l) for l in p.stdout] and None or lines.put(None), daemon=True).start()
    other, crashed, name = [], False, ""
    while True:
        try:
            line = lines.get(timeout=30 if crashed else 600)
        except queue.Empty:
            break
        if line is None:
            break
        try:
            m = json.loads(line)
        except ValueError:
            other.append(line)
            crashed = crashed or "Native Crash Reporting" in line
            continue
        last = m.get("message", "")
        if last == "testStarting": name = m.get("testName", "")
        elif last in ("testPassed", "testSkipped") and results.get(name) != "testFailed": results[name] = last
        elif last == "testCollectionFinished":
            finished.add(m.get("collectionName", "").rsplit(".", 1)[-1])
            if classes <= finished: break
        elif last == "testFailed":
            results[name] = last
            print(f"    {name} [FAIL]\n      " + " ".join(m.get("errorMessages") or [m.get("message", "")])[:2000].replace("\n", "\n      "))
    p.kill()
    if classes - finished:
        print(f"runner stopped (after {name}) before these test classes finished: " + ", ".join(sorted(classes - finished)))
        print("".join(other[:80]), end="")
    return crashed
if run([]) and classes - finished:
    subprocess.run(["bash", "-c", 'source scripts/services.sh; kill $(cat $RUN/ws.pid); start_db >/dev/null 2>&1; start_ws'])
    run([a for c in sorted(classes - finished) for a in ("-class", "Tests." + c)])
count = collections.Counter(results.values())
passed, failed, skipped = count["testPassed"], count["testFailed"], count["testSkipped"]
print(f"tests: {passed} passed, {failed} failed" + (f", {skipped} skipped" if skipped else ""))
sys.exit(1 if failed or not passed or classes - finished else 0)
PY
