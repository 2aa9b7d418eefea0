#!/bin/sh
# Stand-in for the serial device: for each port number given, a pseudo serial port linked as
# ./COM<n> in the current folder, where Mono's SerialPort opens "COM<n>"; what arrives is kept
# in COM<n>.txt. A pty has no modem lines, so it also builds modemlines.so, which the program
# needs in LD_PRELOAD to open one.
stubs=$(cd "$(dirname "$0")" && pwd)
gcc -shared -fPIC -o "$stubs/modemlines.so" "$stubs/modemlines.c" -ldl || exit 1
for n in "$@"; do
    socat -u PTY,link=COM$n,raw,echo=0 OPEN:COM$n.txt,creat,trunc </dev/null >/dev/null 2>&1 &
done
sleep 1
