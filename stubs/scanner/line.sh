#!/usr/bin/env bash
# Part of the scanner device's stand-in: starts the serial line between the program and the
# stand-in scanner (Program.vb).
#
#   bash stubs/scanner/line.sh <workdir> <model> <firmware> <logfile>
#   e.g. bash stubs/scanner/line.sh /tmp/run UBC125XLT "Version 1.03.01" /tmp/run/scanner.log
#
# - Builds stubs/cable/ptyioctl.c into <workdir>/libptyioctl.so if it is missing (gcc). Start the
#   program with LD_PRELOAD=<workdir>/libptyioctl.so, so that Mono's SerialPort can set DTR/RTS
#   on the pty.
# - Runs the stand-in from <workdir>/scanner/ScannerStandIn.exe. If that is missing it builds it
#   there first:  dotnet build stubs/scanner/Scanner.vbproj -o <workdir>/scanner
# - Starts socat in the background with a pty whose program end is the symlink <workdir>/COM1
#   and whose other end is the stand-in's standard input and output. Start the program with
#   <workdir> as its working folder and it opens that pty as port "COM1". The pty belongs to
#   socat, so the program can close COM1 and open it again any number of times.
# - Waits until <workdir>/COM1 exists and the stand-in has logged "# ready", then writes the pids
#   of socat and the stand-in to <workdir>/line.pids. Stop the line with:
#     kill $(cat <workdir>/line.pids)
# The log gets one line per event: "> CMD" received, "< REPLY" sent, "# note".
set -euo pipefail

if [ $# -ne 4 ]; then
    echo "usage: $0 <workdir> <model> <firmware> <logfile>" >&2
    exit 2
fi
here="$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)"
mkdir -p "$1"
workdir="$(cd "$1" && pwd)"
model="$2"
firmware="$3"
logfile="$(realpath -m "$4")"
mkdir -p "$(dirname "$logfile")"

if [ ! -f "$workdir/libptyioctl.so" ]; then
    gcc -shared -fPIC -O2 -o "$workdir/libptyioctl.so" "$here/../cable/ptyioctl.c" -ldl
fi
exe="$workdir/scanner/ScannerStandIn.exe"
if [ ! -f "$exe" ]; then
    dotnet build "$here/Scanner.vbproj" -o "$workdir/scanner" -nologo -v q >&2
fi

# socat splits its EXEC command at spaces, so the arguments go through a small launcher.
printf '#!/usr/bin/env bash\nexec mono %q %q %q %q\n' "$exe" "$model" "$firmware" "$logfile" > "$workdir/scanner-standin.sh"
chmod +x "$workdir/scanner-standin.sh"
[ -L "$workdir/COM1" ] && rm -f "$workdir/COM1"

cd "$workdir"
socat PTY,link=COM1,raw,echo=0 EXEC:./scanner-standin.sh </dev/null >/dev/null 2>>"$workdir/socat.log" &
socat_pid=$!

standin_pid=""
for _ in $(seq 1 300); do
    if ! kill -0 "$socat_pid" 2>/dev/null; then
        echo "line.sh: socat stopped, see $workdir/socat.log" >&2
        exit 1
    fi
    [ -n "$standin_pid" ] || standin_pid="$(pgrep -P "$socat_pid" | head -n 1 || true)"
    if [ -e "$workdir/COM1" ] && [ -n "$standin_pid" ] &&
        grep -q "^# ready pid=$standin_pid " "$logfile" 2>/dev/null; then
        echo "$socat_pid $standin_pid" > "$workdir/line.pids"
        exit 0
    fi
    sleep 0.1
done
echo "line.sh: the line did not come up within 30 s" >&2
kill "$socat_pid" 2>/dev/null || true
exit 1
