#!/usr/bin/env bash
# Stand-in for a serial device: runs the command it is given with COM1 pointed at a loopback
# pseudo-terminal (socat with cat behind it, so what is written comes back) and with
# modemlines.so preloaded, which answers the modem-control and UART calls that a pty lacks.
set -eu
here=$(cd "$(dirname "$0")" && pwd)
[ "$here/modemlines.so" -nt "$here/modemlines.c" ] || gcc -shared -fPIC -o "$here/modemlines.so" "$here/modemlines.c" -ldl
device=$(mktemp -u /tmp/loopback.XXXXXX)
socat PTY,link="$device",raw,echo=0 EXEC:cat &
trap "kill $! 2>/dev/null" EXIT
for i in $(seq 50); do [ -e "$device" ] && break; sleep 0.1; done
COM1=$device LD_PRELOAD=$here/modemlines.so "$@"
