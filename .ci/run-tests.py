#!/usr/bin/env python3
# Runs a test assembly under Xvfb with the xunit console runner and prints "N passed, N failed" for it.
# Mono's libgdiplus may abort the runner (a double free in GdipDeleteFont, on the finalizer thread) during the tests or
# while it unloads their domain, and its crash reporter may then hang. A run is stopped a minute after such a crash
# (three after its tests finished); the test classes that had finished are counted from the runner's verbose output,
# and the runner is started again for the classes that had not, up to four times.
import glob, os, re, subprocess, sys, time, xml.etree.ElementTree as ET

dll, runner = sys.argv[1], sys.argv[2]
name = os.path.basename(dll)[:-4]
project = os.path.dirname(os.path.dirname(os.path.dirname(os.path.dirname(dll))))
classes = set()
for src in glob.glob(os.path.join(project, "*.vb")) + glob.glob(os.path.join(project, "*.cs")):
    text = open(src, encoding="utf-8-sig").read()
    if "<Fact" in text or "[Fact" in text:
        classes.update(name + "." + c for c in re.findall(r"(?im)^\s*public (?:partial )?class (\w+)", text))
passed = failed = 0
remaining = None
for attempt in range(4):
    xml = os.path.abspath(f"TestResults/{name}.{attempt}.xml")
    log = f"TestResults/{name}.{attempt}.log"
    filters = [a for c in sorted(remaining) for a in ("-class", c)] if remaining is not None else []
    cmd = ["xvfb-run", "-a", "-s", "-screen 0 1280x1024x24", "mono", runner, os.path.basename(dll), "-noshadow",
           "-parallel", "none", "-verbose", "-xml", xml] + filters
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
    tests = re.findall(r"(?m)^    ([\w.]+)\.(\w+)(?:\(.*\))? \[(STARTING|FINISHED|FAIL)\]", text)
    seen = list(dict.fromkeys(c for c, _, _ in tests))
    finished = bool(re.search(rf"(?m)^  Finished: +{re.escape(name)}$", text))
    done = seen if finished else seen[:-1]
    passed += sum(1 for c, _, s in tests if c in done and s == "FINISHED")
    passed -= sum(1 for c, _, s in tests if c in done and s == "FAIL")
    failed += sum(1 for c, _, s in tests if c in done and s == "FAIL")
    if finished:
        print(f"{name}: the runner died after the tests finished; counted from its output")
        break
    remaining = (classes if remaining is None else remaining) - set(done)
    print(f"{name}: the runner died in {seen[-1] if seen else 'its start'}; running {len(remaining)} classes again")
    if not remaining:
        break
else:
    failed += 1
    print(f"{name}: the runner died four times")
print(f"{passed} passed, {failed} failed")
