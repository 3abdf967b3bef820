#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, starts the services, and runs the tests under
# Mono with windows on a private Xvfb display. Prints "N passed, N failed" at the end.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
export DRX_RUN=${DRX_RUN:-/tmp/dranorix} MONO_IOMAP=all
dotnet build -nologo -v q "$ROOT/tests/DranoRix.Tests/DranoRix.Tests.vbproj"
bash "$ROOT/scripts/services.sh" start --reset
if [ -z "${DISPLAY:-}" ]; then
  n=77; while [ -e /tmp/.X$n-lock ]; do n=$((n + 1)); done
  Xvfb :$n -screen 0 1280x1024x24 >/dev/null 2>&1 &
  XVFB=$!; trap 'kill $XVFB 2>/dev/null || true' EXIT
  export DISPLAY=:$n; sleep 1
fi
RUNNER=$(ls "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd "$ROOT/tests/DranoRix.Tests/bin/Debug/net48"
set +e
mono "$RUNNER" DranoRix.Tests.dll -noshadow "$@" | tee "$DRX_RUN/tests.log"
rc=${PIPESTATUS[0]}
set -e
line=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$DRX_RUN/tests.log" | tail -1)
read -r total errors failed skipped <<<"$(echo "$line" | tr -dc '0-9 ' | tr -s ' ')"
echo "$((total - failed - skipped)) passed, $((failed + errors)) failed, $skipped skipped"
exit "$rc"
