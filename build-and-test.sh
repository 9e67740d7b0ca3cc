#!/bin/bash
# Builds everything that compiles (KNet stand-in, stand-in terminal, KSearch, tests) and runs the
# tests under Mono, in Xvfb. VelveNor stays out until it compiles.
set -eo pipefail
cd "$(dirname "$0")"
dotnet build tests/KSearch.Tests/KSearch.Tests.vbproj
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
  tests/KSearch.Tests/bin/Debug/net48/KSearch.Tests.dll -noshadow -parallel none | tee /tmp/ksearch-tests.log
# The closing line: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\2-\3-\4)) passed, $((\2+\3)) failed"/p' /tmp/ksearch-tests.log | sh
