#!/usr/bin/env bash
# Starts Serial Port Relay under Mono on two virtual serial ports, with the stand-ins in this folder:
# modemlines.c (the modem lines and line settings of a pseudo-terminal) and ReceiveEvents (the ports'
# receive events). The ports are socat pairs made in run/ at the top of the checkout: the program's
# COM1 with its far end run/COM1-far, and COM2 with run/COM2-far. Choose COM1 as input and COM2 as
# output and click Start: what is written to run/COM1-far comes out of run/COM2-far, and the other way
# round.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -nologo -v q "$root/src/SerialPortRelay.vbproj"
dotnet build -nologo -v q "$root/stubs/ReceiveEvents/ReceiveEvents.vbproj"
mkdir -p "$root/stubs/bin" "$root/run"
gcc -shared -fPIC -o "$root/stubs/bin/modemlines.so" "$root/stubs/modemlines.c" -ldl
cd "$root/run"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
for n in 1 2; do
  socat pty,link=COM$n,raw,echo=0 pty,link=COM$n-far,raw,echo=0 &
done
sleep 1
run=(env LD_PRELOAD="$root/stubs/bin/modemlines.so" mono "$root/stubs/ReceiveEvents/bin/Debug/net48/ReceiveEvents.exe" "$root/src/bin/Debug/net48/SerialPortRelay.exe")
if [ -n "${DISPLAY:-}" ]; then "${run[@]}"; else xvfb-run -a "${run[@]}"; fi
