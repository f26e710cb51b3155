#!/bin/bash
# bash run.sh       builds the program and starts it beside the device stand-in
# bash run.sh test  builds the program and the tests and runs the tests the same way
# Needs what .ci/setup installs, root (for the port in /dev) and a display.
set -e
cd "$(dirname "$0")"
pgrep -x cupsd >/dev/null || cupsd
projects="src/Analyzer.vbproj stubs/Device/Device.vbproj stubs/Start/Start.vbproj"
if [ "$1" = test ]; then projects="$projects tests/Tests.vbproj" program=tests/bin/Debug/net48/Tests.exe
else program=src/bin/Debug/net48/Analyzer.exe; fi
for project in $projects; do dotnet build -nologo -v q -clp:NoSummary "$project"; done
exec bash stubs/device.sh mono stubs/Start/bin/Debug/net48/Start.exe $program
