#!/bin/bash
# Builds everything (KNet and the other stand-ins, the stand-in terminal, KSearch, VelveNor and the
# tests) and runs the tests under Mono, in one Xvfb, VelveNor's on a fresh BS_PRO2 test database in the
# local MariaDB (set up by 001_VelveNor/sql/setup-db.sh; run as root), printing to the printer stand-in (001_VelveNor/printer-setup.sh).
set -eo pipefail
cd "$(dirname "$0")"
dotnet build tests/KSearch.Tests/KSearch.Tests.vbproj
dotnet build tests/VelveNor.Tests/VelveNor.Tests.vbproj
bash 001_VelveNor/sql/setup-db.sh
bash 001_VelveNor/printer-setup.sh
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
export MONO_IOMAP=all
# The tests keep My.Settings (user.config) in a folder of their own, fresh for each run.
export XDG_DATA_HOME=$(mktemp -d)
results=$(mktemp -d)
# One X server for the whole run, on a free display it names once it is ready. -noreset: Mono opens
# the display, closes it and opens it again at once; a server left with no client resets, and an
# open that falls in the reset fails ("Could not open display") and with it the whole class.
exec 3< <(exec Xvfb -displayfd 1 -screen 0 1280x1024x24 -nolisten tcp -noreset 2>/dev/null)
xvfb=$!; trap 'kill $xvfb' EXIT
read -r -t 60 display <&3 || { echo "Xvfb did not start"; exit 1; }; export DISPLAY=:$display
# Each VelveNor test class runs in a process of its own: the classes share the program's default
# forms and settings, and one class must not see what another left behind.
runs="KSearch"
for c in $(grep -l "<Fact" tests/VelveNor.Tests/*.vb | xargs grep -h "^Public Class" | awk '{print $3}'); do runs="$runs VelveNor:$c"; done
for r in $runs; do
  t=${r%%:*}; c=${r#*:}
  # VelveNor reads and writes amounts and dates the Spanish way (comma decimals, dd/MM/yyyy).
  lang=C.UTF-8; opts=; [ $t = VelveNor ] && lang=es_ES.UTF-8 opts="-appdomains denied -class VelveNor.Tests.$c"
  # ... and on a fresh BS_PRO2, with the folders the program keeps its files in (as the README makes).
  [ $t = VelveNor ] && { mariadb -e "DROP DATABASE IF EXISTS BS_PRO2" && mariadb < 001_VelveNor/sql/BS_PRO2.sql
    mkdir -p tests/VelveNor.Tests/bin/Debug/net48/c:/infobspr2/configuracion tests/VelveNor.Tests/bin/Debug/net48/c:/infobspr2/tarjetas
    ln -sfn infobspr2 tests/VelveNor.Tests/bin/Debug/net48/c:/infoBSPR2 && ln -sfn c: tests/VelveNor.Tests/bin/Debug/net48/C:; }
  # Mono may crash while unloading WinForms objects after the last test: the results file, not the
  # runner's exit code, tells how the tests went.
  # timeout makes a process group of the class: what its process leaves running (a stand-in terminal
  # holding its ports) goes with it.
  (cd tests/$t.Tests/bin/Debug/net48 && LANG=$lang exec timeout 1800 mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    $t.Tests.dll -noshadow -parallel none $opts -xml "$results/$c.xml") & p=$!
  wait $p || true; kill -9 -- -$p 2>/dev/null || true
  [ -s "$results/$c.xml" ] || { echo "$r: no results"; status=1; }
done
# The closing line: N passed, N failed.
cat "$results"/*.xml | grep -o '<assembly [^>]*>' | sed 's/.* total="\([0-9]*\)" passed="\([0-9]*\)" failed="\([0-9]*\)" skipped="\([0-9]*\)".* errors="\([0-9]*\)".*/\2 \3 \5/' |
  awk '{p+=$1; f+=$2+$3} END {print p " passed, " f " failed"; exit (f > 0)}' || status=1
exit ${status:-0}
