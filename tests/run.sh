#!/usr/bin/env bash
# Builds the program and the tests, then runs the tests under mono in a virtual display.
set -eu
cd "$(dirname "$0")"
dotnet build -nologo -v q PopCluster.Tests.vbproj
runner="$(dotnet nuget locals global-packages -l | sed "s/^[^:]*: //")/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd bin/Debug/net48
status=0
MONO_IOMAP=all xvfb-run -a mono "$runner" PopCluster.Tests.dll -parallel none -xml results.xml || status=$?
total=$(grep -o 'total="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
failed=$(grep -o 'failed="[0-9]*"' results.xml | head -1 | tr -dc 0-9)
echo "$((total - failed)) passed, $failed failed"
exit $status
