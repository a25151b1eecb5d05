#!/bin/bash
# Starts GarteNex under Mono on this machine's stand-ins for a serial port (see serial-env.sh),
# through the launcher that raises SerialPort.DataReceived (Launcher/), on the display in
# $DISPLAY (Xvfb). The program's end of the cable is $GARTENEX_PORT (/dev/ttyS90), the
# device's end $GARTENEX_DEVICE (/dev/ttyS91).
set -e
cd "$(dirname "$0")/.."
dotnet build stubs/Launcher/Launcher.vbproj -v q -nologo
. stubs/serial-env.sh
mono stubs/Launcher/bin/Debug/net48/Launcher.exe "$@"
