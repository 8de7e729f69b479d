#!/usr/bin/env bash
# Builds the program, the scale stand-in and the tests, then runs the tests under Mono on an Xvfb
# display, with a home folder of their own for the settings and the archives.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/PCARC.Tests.vbproj -v:q -nologo
gcc -shared -fPIC -o stubs/ptyshim.so stubs/ptyshim.c -ldl
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472"
export HOME=$(mktemp -d) LANG=it_IT.UTF-8 MONO_IOMAP=all
set +e
xvfb-run -a -s "-screen 0 1280x1024x24" env LD_PRELOAD="$PWD/stubs/ptyshim.so" mono "$runner/xunit.console.exe" tests/bin/Debug/net48/PC_ARC.Tests.dll -noappdomain -xml "$HOME/results.xml" "$@"
code=$?
set -e
python3 - "$HOME/results.xml" <<'PY' || true
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $code
