#!/usr/bin/env bash
# Stand-in for the CNC at the end of the RS-232 line (File transfer/DNC). It makes a
# pseudo-terminal with socat, linked as COM1 in the folder where CNC PAD runs, and appends all
# that arrives to a file. It also builds tiocm_shim.so: start CNC PAD with
# LD_PRELOAD=<that file> so Mono can open the pty.
# Usage: stubs/cnc_serial.sh [folder where CNC PAD runs] [file that records what arrives]
set -eu
here=$(cd "$(dirname "$0")" && pwd)
dir=${1:-"$here/../build/CNC PAD"}
received=${2:-"$dir/COM1.received"}
gcc -shared -fPIC -o "$here/tiocm_shim.so" "$here/tiocm_shim.c" -ldl
echo "shim: $here/tiocm_shim.so; port: $dir/COM1; received: $received"
socat -u "pty,link=$dir/COM1,raw,echo=0" "open:$received,creat,append" &
while [ ! -e "$dir/COM1" ]; do sleep 0.1; done
# The line is held open here, so the pty lives on when the program closes the port.
exec 3<>"$dir/COM1"
wait
