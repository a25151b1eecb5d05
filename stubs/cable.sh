#!/bin/bash
# Stand-in for a null-modem cable and the device at its far end: socat links two
# pseudo-terminals under names that Mono lists as serial ports. The program opens
# $GARTENEX_PORT; a person or a test reads and writes the device end, $GARTENEX_DEVICE
# (cat "$GARTENEX_DEVICE", printf 'hi there\r\n' > "$GARTENEX_DEVICE").
exec socat "pty,link=${GARTENEX_PORT:-/dev/ttyS90},raw,echo=0" "pty,link=${GARTENEX_DEVICE:-/dev/ttyS91},raw,echo=0"
