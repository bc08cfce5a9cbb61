#!/usr/bin/env bash
# Builds the program and its tests, starts the PLC stand-in, and runs every test under Xvfb, one at a time.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests -nologo -v q
/usr/bin/python3 stubs/plc.py & plc=$!
trap 'kill $plc' EXIT
until (exec 3<>/dev/tcp/127.0.0.1/5021) 2>/dev/null; do sleep 0.2; done
export MODCOM_COM1=127.0.0.1:5021 MODCOM_COM4=127.0.0.1:5020 MONO_IOMAP=all
runner=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
status=0
xvfb-run -a mono "$runner" tests/bin/Debug/net48/ModcomNetTst1.Tests.dll -parallel none -noappdomain | tee /tmp/modcom-tests.log || status=$?
awk '/Total: /{print "tests: " $3-$5-$7-$9 " passed, " $5+$7 " failed, " $9+0 " skipped"}' /tmp/modcom-tests.log
exit $status
