#!/usr/bin/env bash
# Starts the program against a stand-in for the module: a socat pty pair stands in for the
# serial cable, one end linked under the port name of Init.ini in the program's folder, the other
# end served by modbus_slave.py (seeded with 66=20 and any REG=VALUE arguments given here).
# ptyioctl.so lets Mono's SerialPort open the pty. Uses $DISPLAY, or an Xvfb of its own.
# Usage: stubs/start.sh [REG=VALUE ...]
set -eu
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -nologo -v q "$root/src/HSM300.vbproj" >/dev/null
bin=$root/src/bin/Debug/net48
work=$(mktemp -d)
pids=()
cleanup() { kill "${pids[@]}" 2>/dev/null || true; rm -rf "$work"; }
trap cleanup EXIT
cc -shared -fPIC -o "$work/ptyioctl.so" "$root/stubs/ptyioctl.c" -ldl
port=$(sed -n 's/^端口=//p' "$bin/Init.ini" | tr -d '\r')
baud=$(sed -n 's/^波特率=//p' "$bin/Init.ini" | tr -d '\r')
case "$port" in /*) link=$port ;; *) link=$bin/$port ;; esac
socat "pty,raw,echo=0,link=$link" "pty,raw,echo=0,link=$work/module" & pids+=($!)
for _ in $(seq 50); do [ -e "$work/module" ] && [ -e "$link" ] && break; sleep 0.1; done
/usr/bin/python3 "$root/stubs/modbus_slave.py" "$work/module" "$baud" 66=20 "$@" & pids+=($!)
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:$((100 + RANDOM % 800))
  Xvfb "$DISPLAY" -screen 0 1024x768x24 >/dev/null 2>&1 & pids+=($!)
  sleep 1
fi
cd "$bin"
LD_PRELOAD=$work/ptyioctl.so mono HSM300.exe
