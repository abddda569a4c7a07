#!/usr/bin/env python3
# Runs a test assembly under Xvfb with the xunit console runner and prints "N passed, N failed" for it.
# Mono's libgdiplus may abort the runner (a double free in GdipDeleteFont, on the finalizer thread) during the tests or
# while it unloads their domain, and its crash reporter may then hang. A run is stopped a minute after such a crash
# (three after its tests finished): a run whose tests finished is counted from the runner's verbose output, and one
# that did not is started again from the beginning (the tests share one company, so they run in their whole order),
# up to three times.
import os, re, subprocess, sys, time, xml.etree.ElementTree as ET

dll, runner = sys.argv[1], sys.argv[2]
name = os.path.basename(dll)[:-4]
passed = failed = 0
for attempt in range(3):
    xml = os.path.abspath(f"TestResults/{name}.{attempt}.xml")
    log = f"TestResults/{name}.{attempt}.log"
    cmd = ["xvfb-run", "-a", "-s", "-screen 0 1280x1024x24", "mono", runner, os.path.basename(dll), "-noshadow",
           "-parallel", "none", "-verbose", "-xml", xml]
    with open(log, "w") as out:
        p = subprocess.Popen(cmd, cwd=os.path.dirname(dll), stdout=out, stderr=subprocess.STDOUT, start_new_session=True)
        since = None
        while p.poll() is None:
            time.sleep(5)
            text = open(log, errors="replace").read()
            if since is None and ("Native Crash Reporting" in text or re.search(rf"(?m)^  Finished: +{re.escape(name)}$", text)):
                since = time.time()
            if since is not None and time.time() - since > (180 if "Finished:" in text else 60):
                os.killpg(p.pid, 9)
                break
        p.wait()
    text = open(log, errors="replace").read()
    print("\n".join(l for l in text.splitlines() if not re.search(r"\[(STARTING|FINISHED)\]|^ALSA lib", l)))
    if os.path.exists(xml) and os.path.getsize(xml) > 0:
        for a in ET.parse(xml).getroot().iter("assembly"):
            passed += int(a.get("passed", 0)); failed += int(a.get("failed", 0)) + int(a.get("errors", 0))
        break
    if re.search(rf"(?m)^  Finished: +{re.escape(name)}$", text):
        tests = re.findall(r"(?m)^    [\w.]+\.\w+(?:\(.*\))? \[(FINISHED|FAIL)\]", text)
        failed += tests.count("FAIL")
        passed += tests.count("FINISHED") - tests.count("FAIL")
        print(f"{name}: the runner died after the tests finished; counted from its output")
        break
    print(f"{name}: the runner died before the tests finished; running them again")
else:
    failed += 1
    print(f"{name}: the runner died three times")
print(f"{passed} passed, {failed} failed")
