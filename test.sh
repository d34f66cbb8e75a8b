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
passed=0; failed=0; skipped=0
run() {  # run <dll> [runner options]: one runner process, its summary line added to the totals
  local dll=$1; shift
  local OUT; OUT=$(mktemp)
  # Mono's WinForms may crash while it shuts down after the last test, so the runner's own summary
  # line counts, not its exit code.
  if [ -z "${DISPLAY:-}" ]; then
    timeout 900 xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" "$dll" -noshadow -noappdomain "$@" 2>&1 | tee "$OUT"
  else
    timeout 900 mono "$RUNNER" "$dll" -noshadow -noappdomain "$@" 2>&1 | tee "$OUT"
  fi
  local line; line=$(grep -E "^\s+$(basename "$dll" .dll)\s+Total:" "$OUT" | tail -1)
  rm -f "$OUT"
  if [ -z "$line" ]; then echo "no summary from $dll $*"; failed=$((failed + 1)); return; fi
  local t e f s
  t=$(sed -E 's/.*Total: ([0-9]+).*/\1/' <<< "$line"); e=$(sed -E 's/.*Errors: ([0-9]+).*/\1/' <<< "$line")
  f=$(sed -E 's/.*Failed: ([0-9]+).*/\1/' <<< "$line"); s=$(sed -E 's/.*Skipped: ([0-9]+).*/\1/' <<< "$line")
  passed=$((passed + t - e - f - s)); failed=$((failed + e + f)); skipped=$((skipped + s))
}
run tests/FIMAN.Tests/bin/Debug/net48/FIMAN.Tests.dll
# The program keeps its current client, database and windows in shared state: each class of the
# Visual Basic tests runs in a process of its own.
for cls in $(grep -l -E "<(Fact|Theory)" tests/FIMAN.VBTests/*.vb | xargs grep -h -B200 -E "<(Fact|Theory)" | grep -oE "^Public Class [A-Za-z0-9_]+" | awk '{print $3}' | grep -v "Mandant$" | sort -u); do
  run tests/FIMAN.VBTests/bin/Debug/net48/FIMAN.VBTests.dll -class "FIMAN.VBTests.$cls"
done
echo "$passed passed, $failed failed, $skipped skipped"
[ "$failed" -eq 0 ]
