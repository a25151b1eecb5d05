#!/bin/bash
# Builds GarteNex and its tests, then runs the tests under Xvfb on the stand-in serial port of
# stubs/ (serial-env.sh). This is the README's test command.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/GarteNex.Tests.vbproj -nologo -v q
. stubs/serial-env.sh
# -noreset: the test host connects twice; a reset between them would drop the second connection.
xvfb-run -a -s "-screen 0 1024x768x24 -noreset" dotnet test tests/GarteNex.Tests.vbproj --no-build -nologo "$@"
