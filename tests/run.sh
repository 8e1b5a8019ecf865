#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, starts the stand-in database (and Xvfb where
# there is no display), and runs the tests with the xunit console runner under Mono.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/tests/OracleTableUP.Tests/OracleTableUP.Tests.vbproj" -nologo -v q -clp:ErrorsOnly
"$root/stubs/db/mate-db.sh" start
if [ -z "${DISPLAY:-}" ]; then
  Xvfb :97 -screen 0 1280x1024x24 >/dev/null 2>&1 &
  xvfb=$!
  trap 'kill $xvfb' EXIT
  export DISPLAY=:97
  sleep 1
fi
cd "$root/tests/OracleTableUP.Tests/bin/Debug/net48"
MONO_IOMAP=all mono xunit.console.exe OracleTableUP.Tests.dll -noshadow
