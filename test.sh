#!/bin/bash
# Builds the program, its stand-ins and the tests, then runs the tests under Xvfb and Mono.
# The verdict is the runner's summary: Mono may crash or hang while it tears down the X
# connection after the last test.
set -e
cd "$(dirname "$0")"
dotnet build tests/VIP18.Tests.vbproj -nologo -v q
export MONO_IOMAP=all XDG_CONFIG_HOME=/tmp/vip18cfg$$ PATH="$PWD/stubs/bin:$PATH"
stubs/printer-setup.sh
cd tests/bin/Debug
setsid xvfb-run -a mono ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe VIP18.Tests.dll -parallel none -noappdomain -noshadow > tests.log 2>&1 &
runner=$!
# Mono may also hang on its way out after the summary: the run ends with the summary.
for i in $(seq 1200); do
  grep -q 'Total: [0-9]' tests.log && sleep 2 && break
  kill -0 $runner 2>/dev/null || break
  sleep 1
done
kill -- -$runner 2>/dev/null || true
grep -v '^ *at ' tests.log
summary=$(grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+' tests.log | tail -1)
[ -n "$summary" ] || { echo "the test run ended without a summary"; exit 1; }
echo "$summary" | awk -F'[:, ]+' '{print "tests: " $2-$6-$4 " passed, " $6+$4 " failed"; exit ($6+$4 > 0 || $2 == 0)}'
