#!/bin/bash
# Builds the program and its tests, then runs all tests under Xvfb with Mono, one at a time.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/Geldanlagen.Tests.vbproj -o out/tests
runner=$(ls "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')"xunit.runner.console/2.9.3/tools/net481/xunit.console.exe)
LANG=de_DE.UTF-8 MONO_IOMAP=all xvfb-run -a mono "$runner" out/tests/Geldanlagen.Tests.dll -parallel none -noshadow | tee out/tests.log
grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" out/tests.log | sed -E 's/.*Total: ([0-9]+), Errors: ([0-9]+), Failed: ([0-9]+), Skipped: ([0-9]+).*/echo "$((\1-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/' | bash
