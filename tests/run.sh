#!/usr/bin/env bash
# Builds the program and its tests, starts Xvfb and the Samba DC when they are not running,
# runs all tests under Mono in Japan Standard Time, as the README starts the program, and ends
# with a line "N passed, N failed".
set -e
cd "$(dirname "$0")/.."
dotnet build tests/ADTOOL_PRO.Tests.vbproj -nologo -v q
if [ -z "$DISPLAY" ]; then
  export DISPLAY=:97
  pgrep -f "Xvfb $DISPLAY" >/dev/null || { rm -f /tmp/.X97-lock; Xvfb $DISPLAY -screen 0 1280x1024x24 >/dev/null 2>&1 & sleep 2; }
fi
bash stubs/samba-dc.sh
packages=$(dotnet nuget locals global-packages --list | sed 's/^[^:]*: *//')
cd tests/bin/Debug/net48
rc=0
TZ=Etc/GMT-9 MONO_IOMAP=all mono "$packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe" ADTOOL_PRO.Tests.dll \
  --inprocess --workers=1 --result=TestResult.xml "$@" || rc=$?
passed=$(grep -o '<test-run [^>]*' TestResult.xml | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
failed=$(grep -o '<test-run [^>]*' TestResult.xml | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
echo "${passed:-0} passed, ${failed:-0} failed"
exit $rc
