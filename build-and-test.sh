#!/usr/bin/env bash
# Builds both programs, the stand-ins and the tests, then runs every test under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build GARBENIX.slnx -nologo -v q
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
rm -f TestResults.xml
status=0
timeout 1800 xvfb-run -a -s "-screen 0 1280x800x24" env FONTCONFIG_FILE="$PWD/stubs/fonts.conf" LD_PRELOAD="$PWD/stubs/serial/bin/Debug/net48/libptyserial.so" mono "$runner" \
    002_GARBENIXminiconfig/Tests/bin/Debug/net48/GARBENIXminiconfig.Tests.dll \
    $(ls 001_GARBENIXuno/Tests/bin/Debug/net48/GARBENIXuno.Tests.dll 2>/dev/null) \
    -parallel none -noshadow -xml TestResults.xml || status=$?
passed=$(grep -o "<assembly [^>]*" TestResults.xml | grep -o " passed=\"[0-9]*\"" | grep -o "[0-9]*" | paste -sd+ | bc)
failed=$(grep -o "<assembly [^>]*" TestResults.xml | grep -o " failed=\"[0-9]*\"" | grep -o "[0-9]*" | paste -sd+ | bc)
echo "Tests: $passed passed, $failed failed"
exit $status
