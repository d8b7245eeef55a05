#!/usr/bin/env bash
# Builds the program, the stand-in radio and its modem-line library, then runs the tests under Xvfb.
set -uo pipefail
cd "$(dirname "$0")/.."
gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl || exit 1
dotnet build stubs/Radio/Radio.vbproj -nologo -v q || exit 1
dotnet build tests/DTXM2PCPS.Tests.vbproj -nologo -v q || exit 1
runner=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
export HOME=$(mktemp -d) RADIO_CTS_FILE=$(mktemp -u)
log=$(mktemp)
LD_PRELOAD=$PWD/stubs/modemlines.so MONO_IOMAP=all timeout 3000 xvfb-run -a -s "-screen 0 1280x1024x24" \
	mono "$runner" tests/bin/Debug/net48/DTXM2PCPS.Tests.dll -parallel none -noshadow | tee $log
rc=${PIPESTATUS[0]}
pkill -f "$PWD/stubs/Radio/bin" || true
total=$(grep -oP 'Total: \K\d+' $log | tail -1); failed=$(grep -oP 'Failed: \K\d+' $log | tail -1)
errors=$(grep -oP 'Errors: \K\d+' $log | tail -1); skipped=$(grep -oP 'Skipped: \K\d+' $log | tail -1)
echo "$(( ${total:-0} - ${failed:-0} - ${errors:-0} - ${skipped:-0} )) passed, $(( ${failed:-0} + ${errors:-0} )) failed"
exit $rc
