#!/bin/bash
# Builds everything (KNet and the other stand-ins, the stand-in terminal, KSearch, VelveNor and the
# tests) and runs the tests under Mono, in Xvfb, VelveNor's on a fresh BS_PRO2 test database in the
# local MariaDB (set up by 001_VelveNor/sql/setup-db.sh; run as root).
set -eo pipefail
cd "$(dirname "$0")"
dotnet build tests/KSearch.Tests/KSearch.Tests.vbproj
dotnet build tests/VelveNor.Tests/VelveNor.Tests.vbproj
bash 001_VelveNor/sql/setup-db.sh
mariadb -e "DROP DATABASE IF EXISTS BS_PRO2" && mariadb < 001_VelveNor/sql/BS_PRO2.sql
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
# The tests keep My.Settings (user.config) in a folder of their own, fresh for each run.
export XDG_DATA_HOME=$(mktemp -d)
rm -f /tmp/velvenor-tests.log
for t in KSearch VelveNor; do
  (cd tests/$t.Tests/bin/Debug/net48 && xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    $t.Tests.dll -noshadow -parallel none) | tee -a /tmp/velvenor-tests.log || status=1
done
# The closing line: N passed, N failed.
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/\1 \2 \3 \4/p' /tmp/velvenor-tests.log |
  awk '{p+=$1-$2-$3-$4; f+=$2+$3} END {print p " passed, " f " failed"}'
exit ${status:-0}
