#!/usr/bin/env bash
# Stand-in for the scale (a device is not rebuilt). It makes a pty linked as COM<n> in the working directory,
# where Mono opens the program's port "COM<n>", and passes standard input to it: each line reaches the program
# ended by CR LF, as the scale ends its readings, and a partial line passes as soon as it is written.
# Mono's SerialPort.Open needs stubs/modemlines.so preloaded to open a pty.
# Use, in the program's working directory: bash stubs/scale.sh [n]   (n: the COM number, 1 if left out)
exec socat -u STDIN "pty,raw,echo=0,crlf,link=COM${1:-1}"
