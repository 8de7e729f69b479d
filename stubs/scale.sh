#!/usr/bin/env bash
# Starts the scale stand-in (stubs/ScaleStandIn) on 127.0.0.1:PORT with MEMORY-FILE as the
# scale's memory. With a third argument, a pseudo-terminal path, it also serves the serial line:
# socat joins the pseudo-terminal at that path to the stand-in's port, and stubs/ptyshim.so is
# built for the program's LD_PRELOAD (see the README).
#   bash stubs/scale.sh PORT MEMORY-FILE [PTY-PATH] [DECIMALS]
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=$1 memory=$2 pty=${3:-} decimals=${4:-3}
exe=$here/ScaleStandIn/bin/Debug/net48/ScaleStandIn.exe
[ -f "$exe" ] || dotnet build "$here/ScaleStandIn/ScaleStandIn.vbproj" -v:q -nologo >&2
mono "$exe" "$port" "$memory" "$decimals" &
standin=$!
trap 'kill $standin 2>/dev/null; kill $(jobs -p) 2>/dev/null' EXIT
if [ -n "$pty" ]; then
    gcc -shared -fPIC -o "$here/ptyshim.so" "$here/ptyshim.c" -ldl
    sleep 1
    # A new pseudo-terminal and a new connection each time the program opens and closes the port.
    while kill -0 $standin 2>/dev/null; do
        socat "pty,raw,echo=0,link=$pty,wait-slave" "tcp:127.0.0.1:$port" || sleep 0.2
    done &
fi
wait $standin
