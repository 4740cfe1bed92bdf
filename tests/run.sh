#!/bin/bash
# Builds the program and its tests, then runs all tests under Xvfb with Mono, one at a time.
set -uo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Geldanlagen.Tests.vbproj -o out/tests || exit 1
runner="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')xunit.runner.console/2.9.3/tools/net481/xunit.console.exe"
LANG=de_DE.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" out/tests/Geldanlagen.Tests.dll -parallel none -noshadow "$@" | tee out/tests.log
rc=${PIPESTATUS[0]}
sed -nE 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/\1 \2 \3 \4/p' out/tests.log |
    while read -r t e f s; do echo "$((t - f - s)) passed, $((e + f)) failed, $s skipped"; done
exit $rc
