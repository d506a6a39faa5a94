#!/bin/bash
# Builds the program, its stand-ins and the tests, then runs the tests under Xvfb and Mono.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build tests/VIP18.Tests.vbproj -nologo -v q
export MONO_IOMAP=all XDG_CONFIG_HOME=/tmp/vip18cfg PATH="$PWD/stubs/bin:$PATH"
stubs/printer-setup.sh
cd tests/bin/Debug
timeout 1200 xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe VIP18.Tests.dll -parallel none -noappdomain -noshadow | tee /tmp/vip18-tests.log
grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' /tmp/vip18-tests.log | tail -1 |
  awk -F'[:, ]+' '{print "tests: " $2-$6-$4 " passed, " $6+$4 " failed"}'
