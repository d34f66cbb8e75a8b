#!/bin/bash
# Builds the solution and runs every test under Mono (xunit's console runner), under Xvfb where no display is set.
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build FIMAN.sln -nologo -clp:ErrorsOnly || exit 1
# Local FTP server for the FTP program's tests: 127.0.0.1:2121, user fiman, password fiman (Debian's python3-pyftpdlib).
ftpdir=$(mktemp -d)
/usr/bin/python3 -m pyftpdlib -i 127.0.0.1 -p 2121 -w -d "$ftpdir" -u fiman -P fiman >/dev/null 2>&1 &
ftppid=$!
trap 'kill $ftppid 2>/dev/null; rm -rf "$ftpdir"' EXIT
sleep 1
RUNNER="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
results=$(mktemp -d)
# The test clients' databases in memory where there is room: they are written statement by statement.
if [ -w /dev/shm ] && [ "$(df -Pk /dev/shm | awk 'NR==2 {print $4}')" -gt 2000000 ]; then export TMPDIR=/dev/shm; fi
run() {  # run <name> <display number> <dll> [runner options]: one runner process, its summary line kept in $results/<name>
  local name=$1 nr=$2 dll=$3; shift 3
  local OUT=$results/$name.out
  local summary="^\s+$(basename "$dll" .dll)\s+Total:"
  # Mono's WinForms may crash, or hang, while it shuts down after the last test, so the runner's own
  # summary line counts, not its exit code, and a runner still there 10 s after it is ended.
  if [ -z "${DISPLAY:-}" ]; then
    timeout 900 xvfb-run -n "$nr" -s "-screen 0 1280x1024x24" mono "$RUNNER" "$dll" -noshadow -noappdomain "$@" > "$OUT" 2>&1 &
  else
    timeout 900 mono "$RUNNER" "$dll" -noshadow -noappdomain "$@" > "$OUT" 2>&1 &
  fi
  local pid=$! i
  while kill -0 $pid 2>/dev/null && ! grep -qE "$summary" "$OUT"; do sleep 2; done
  for i in 1 2 3 4 5; do kill -0 $pid 2>/dev/null || break; sleep 2; done
  kill -0 $pid 2>/dev/null && pkill -KILL -f -- "^mono $RUNNER $dll -noshadow -noappdomain${*:+ $*}\$"
  wait $pid
  cat "$OUT"
  grep -E "$summary" "$OUT" | tail -1 > "$results/$name.sum"
  [ -s "$results/$name.sum" ] || echo "no summary from $dll $*"
}
run_class() {  # run_class <number> <class>: a Visual Basic test class with a home folder of its own (the PDF printer's folder shared)
  local home; home=$(mktemp -d)
  mkdir -p "$HOME/PDF" && ln -s "$HOME/PDF" "$home/PDF"
  HOME=$home run "$2" $((200 + $1)) tests/FIMAN.VBTests/bin/Debug/net48/FIMAN.VBTests.dll -class "FIMAN.VBTests.$2"
  rm -rf "$home"
}
export -f run run_class; export RUNNER results
# The program keeps its current client, database and windows in shared state: each class of the
# Visual Basic tests runs in a process of its own, two at a time (the C# tests beside them).
classes=$(grep -l -E "<(Fact|Theory)" tests/FIMAN.VBTests/*.vb | xargs grep -h -B200 -E "<(Fact|Theory)" | grep -oE "^Public Class [A-Za-z0-9_]+" | awk '{print $3}' | grep -v "Mandant$" | sort -u)
{ echo "0 FIMAN.Tests"; nl -w1 -s' ' <<< "$classes"; } | xargs -P 2 -L 1 bash -c 'if [ "$1" = FIMAN.Tests ]; then run FIMAN.Tests 200 tests/FIMAN.Tests/bin/Debug/net48/FIMAN.Tests.dll; else run_class "$0" "$1"; fi'
passed=0; failed=0; skipped=0
for sum in "$results"/*.sum; do
  line=$(cat "$sum")
  if [ -z "$line" ]; then failed=$((failed + 1)); continue; fi
  t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<< "$line"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<< "$line")
  f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<< "$line"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<< "$line")
  passed=$((passed + t - e - f - s)); failed=$((failed + e + f)); skipped=$((skipped + s))
done
rm -rf "$results"
echo "$passed passed, $failed failed, $skipped skipped"
[ "$failed" -eq 0 ]
