#!/bin/bash
# Stands in for plugging the stepper drive into a serial port: socat joins a pseudo-terminal,
# linked as PORT (default /dev/ttyACM0), to the stand-in drive (drive/Drive.vb, run with mono).
# Mono's SerialPort opens that pty only with LD_PRELOAD=<this folder>/ptyioctl.so (ptyioctl.c).
#   drive.sh start APP [VERSION] [PORT]   APP: ASC ASM AST ASO ASV; VERSION default 1.0.05
#   drive.sh stop [PORT]
#   drive.sh build                         builds ptyioctl.so and the stand-in only
# Files, for PORT /dev/ttyACMn: /tmp/drive-ttyACMn.log (each command the drive received, one a
# line), /tmp/drive-ttyACMn.state (VR=APP VERSION, then NAME=value for every parameter),
# /tmp/drive-ttyACMn.pid, /tmp/drive-ttyACMn.err (socat and mono messages).
# Needs socat, mono, gcc and dotnet. Never point PORT at /dev/ttyS0 (this machine's console).
set -e
here=$(cd "$(dirname "$0")" && pwd)
cmd=$1
[ $# -gt 0 ] && shift
if [ "$cmd" = start ]; then
    app=${1:?usage: drive.sh start APP [VERSION] [PORT]}; ver=1.0.05; port=/dev/ttyACM0
    case $2 in /*) port=$2 ;; ?*) ver=$2; port=${3:-$port} ;; esac
elif [ "$cmd" = stop ] || [ "$cmd" = build ]; then
    port=${1:-/dev/ttyACM0}
else
    echo "usage: drive.sh start APP [VERSION] [PORT] | drive.sh stop [PORT] | drive.sh build" >&2; exit 2
fi
run=/tmp/drive-$(basename "$port")

stop_drive() {
    if [ -f "$run.pid" ]; then
        for pid in $(cat "$run.pid"); do kill "$pid" 2>/dev/null || true; done
        for _ in $(seq 50); do [ -e "$port" ] || break; sleep 0.1; done
        rm -f "$run.pid"
    fi
    [ -L "$port" ] && rm -f "$port"
    return 0
}

[ "$cmd" = build ] || stop_drive
[ "$cmd" = stop ] && exit 0

exe=$here/drive/out/DriveStandIn.exe
if [ ! -f "$here/ptyioctl.so" ] || [ "$here/ptyioctl.c" -nt "$here/ptyioctl.so" ]; then
    gcc -shared -fPIC -O2 -o "$here/ptyioctl.so" "$here/ptyioctl.c" -ldl
fi
if [ ! -f "$exe" ] || [ -n "$(find "$here/drive" -maxdepth 1 -name '*.vb*' -newer "$exe")" ]; then
    dotnet build "$here/drive/DriveStandIn.vbproj" -c Release -o "$here/drive/out" -nologo -v q >&2
fi
[ "$cmd" = build ] && exit 0

rm -f "$run.log" "$run.state"
: > "$run.log"
socat PTY,raw,echo=0,link="$port" \
    EXEC:"mono $exe $app $ver -log $run.log -state $run.state" </dev/null >"$run.err" 2>&1 &
echo $! > "$run.pid"
for _ in $(seq 100); do [ -e "$port" ] && [ -f "$run.state" ] && break; sleep 0.1; done
if [ ! -e "$port" ] || [ ! -f "$run.state" ]; then
    echo "drive.sh: the stand-in did not start, see $run.err" >&2; stop_drive; exit 1
fi
pgrep -P "$(head -1 "$run.pid")" >> "$run.pid" || true
echo "port=$port app=$app version=$ver log=$run.log state=$run.state preload=$here/ptyioctl.so"
