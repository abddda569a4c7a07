#!/usr/bin/env bash
# Starts the program under Xvfb: the SQL Server stand-in first, then Drarador.exe with its Server setting
# pointed at the stand-in. Data stays in $DRARADOR_HOME (default ~/.drarador). Extra arguments go to xvfb-run.
set -euo pipefail
cd "$(dirname "$0")"
home=${DRARADOR_HOME:-$HOME/.drarador}
port=${DRARADOR_SQL_PORT:-14330}
for p in mono-complete xvfb xauth gss-ntlmssp openbox; do dpkg -s "$p" >/dev/null 2>&1 || missing="${missing:-} $p"; done
[ -z "${missing:-}" ] || { apt-get update -q >/dev/null && apt-get install -y -q $missing >/dev/null; }
dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q -clp:NoSummary
dotnet build 002_Drarador/src/Drarador.vbproj -nologo -v q -clp:NoSummary
mkdir -p "$home/data"
# Mono's SqlClient signs in with Integrated Security through gss-ntlmssp, which takes its account from this file.
[ -f "$home/ntlm" ] || echo "WORKGROUP:drarador:drarador" > "$home/ntlm"
export NTLM_USER_FILE="$home/ntlm" MONO_IOMAP=all
mono stubs/SqlServer/bin/Debug/net48/SqlServerStandIn.exe "$home/data" "$port" 2>>"$home/sql.log" &
sql=$!
trap 'kill $sql 2>/dev/null' EXIT
# GetSetting("Drarador2004", "Karim_Nader", "Server") is kept by Mono under ~/.mono/registry: point it at the stand-in
# (the program's second start without the protection drive sets it to <computer>\SQLEXPRESS). Windows always has
# HKCU\Control Panel\International\iCalendarType; Mono's registry starts without it, so it is set to 1 (Gregorian).
python3 - "127.0.0.1,$port" <<'PY'
import os, sys, xml.etree.ElementTree as ET
def setting(key, name, value, always=True):
    d = os.path.expanduser("~/.mono/registry/CurrentUser/" + key)
    os.makedirs(d, exist_ok=True)
    f = os.path.join(d, "values.xml")
    root = ET.parse(f).getroot() if os.path.exists(f) else ET.Element("values")
    v = next((e for e in root if e.get("name") == name), None)
    if v is not None and not always:
        return
    if v is None:
        v = ET.SubElement(root, "value", name=name, type="string")
    v.text = value
    ET.ElementTree(root).write(f, encoding="utf-8")
setting("software/vb and vba program settings/drarador2004/karim_nader", "Server", sys.argv[1])
setting("control panel/international", "iCalendarType", "1", always=False)
PY
# A window manager (openbox) runs on the display: without one Mono knows no active window, and the screens that
# place themselves by Form.ActiveForm can't open.
xvfb-run -a -s "-screen 0 1366x768x24" "$@" sh -c 'openbox & exec mono 002_Drarador/src/bin/Debug/net48/Drarador.exe'
