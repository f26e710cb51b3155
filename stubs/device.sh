#!/bin/bash
# Runs a command beside the device stand-in (stubs/Device): builds the modem-line shim
# (stubs/ptyshim.c) when needed, joins the stand-in to $SCOPE_PORT (default /dev/ttyUSB0, which
# Mono lists as a serial port) through a pseudo-terminal pair made by socat, runs the command with
# the shim preloaded, and ends the stand-in when the command ends. Every command the stand-in gets
# is a line of $SCOPE_DEVICE_LOG.
stubs=$(cd "$(dirname "$0")" && pwd)
export SCOPE_PORT=${SCOPE_PORT:-/dev/ttyUSB0} SCOPE_DEVICE_LOG=${SCOPE_DEVICE_LOG:-/tmp/scope-device.log}
mkdir -p "$stubs/bin"
[ "$stubs/bin/ptyshim.so" -nt "$stubs/ptyshim.c" ] ||
    gcc -shared -fPIC -o "$stubs/bin/ptyshim.so" "$stubs/ptyshim.c" -ldl || exit 1
: > "$SCOPE_DEVICE_LOG"
socat pty,raw,echo=0,link="$SCOPE_PORT" EXEC:"mono $stubs/Device/bin/Debug/net48/Device.exe" 2>>"$SCOPE_DEVICE_LOG" &
device=$!
trap 'kill $device 2>/dev/null' EXIT
for i in $(seq 50); do [ -e "$SCOPE_PORT" ] && break; sleep 0.1; done
LD_PRELOAD="$stubs/bin/ptyshim.so" "$@"
