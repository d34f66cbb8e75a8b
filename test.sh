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
TESTS="tests/FIMAN.Tests/bin/Debug/net48/FIMAN.Tests.dll tests/FIMAN.VBTests/bin/Debug/net48/FIMAN.VBTests.dll"
OUT=$(mktemp)
if [ -z "${DISPLAY:-}" ]; then
  xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" $TESTS -noshadow 2>&1 | tee "$OUT"
else
  mono "$RUNNER" $TESTS -noshadow 2>&1 | tee "$OUT"
fi
rc=${PIPESTATUS[0]}
# The runner's grand total, as the plain closing line "N passed, N failed".
read -r total errors failed skipped < <(awk '/GRAND TOTAL:/ {print $3, $4, $5, $6}' "$OUT")
rm -f "$OUT"
if [ -z "${total:-}" ]; then echo "0 passed, 1 failed"; exit 1; fi
echo "$((total - errors - failed - skipped)) passed, $((errors + failed)) failed, $skipped skipped"
[ "$rc" -eq 0 ] && [ "$((errors + failed))" -eq 0 ]
