#!/usr/bin/env bash
# Builds everything, then runs it against the stand-ins in stubs/ (see README.md):
#   ./run.sh test      all the tests
#   ./run.sh start     the program
#   ./run.sh example   IxmeVia's image example
set -euo pipefail
cd "$(dirname "$0")"
here=$PWD

mkdir -p stubs/bin
for lib in gdi32 LORVARA_Library ptymodem; do
    gcc -shared -fPIC -O2 -o "stubs/bin/lib$lib.so" "stubs/$lib.c" -ldl
done
dotnet build AWG.slnx -nologo -v quiet

export LD_LIBRARY_PATH=$here/stubs/bin MONO_IOMAP=all
screen() { if [ -n "${DISPLAY:-}" ]; then "$@"; else xvfb-run -a "$@"; fi; }
case "${1:-}" in
    test | start) ;;
    example) screen mono IxmeVia/example/bin/Debug/net48/ImageExample.exe; exit ;;
    *) echo "usage: $0 test|start|example" >&2; exit 2 ;;
esac

# The device stand-in answers on one end of a pseudo-terminal pair; the other end is linked where
# the program looks for serial ports.
n=0
while [ -e "/dev/ttyUSB$n" ]; do n=$((n + 1)); done
work=$(mktemp -d)
socat "pty,raw,echo=0,link=/dev/ttyUSB$n" "pty,raw,echo=0,link=$work/device" &
socat=$!
while [ ! -e "$work/device" ]; do sleep 0.1; done
device_log=/dev/stdout
[ "$1" = start ] || device_log=stubs/bin/AWGDevice.log
mono stubs/AWGDevice/bin/Debug/net48/AWGDevice.exe "$work/device" > "$device_log" &
device=$!
trap 'kill $device $socat 2>/dev/null; wait 2>/dev/null; rm -rf "$work"' EXIT
export AWG_DEVICE_PID=$device LD_PRELOAD=$here/stubs/bin/libptymodem.so

if [ "$1" = test ]; then
    xvfb-run -a dotnet test AWG.slnx --no-build -nologo
else
    screen mono ZENRILIO/src/bin/Debug/net48/ZENRILIO.exe
fi
