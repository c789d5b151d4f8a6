#!/usr/bin/env bash
# Builds the program and its tests and runs the tests under Mono in a virtual X display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/AlteDor.Tests.vbproj -nologo -v q
out=$(mktemp)
set +e
(cd tests/bin/Debug/net48 && MONO_IOMAP=all XDG_CONFIG_HOME="$(mktemp -d)" xvfb-run -a \
  mono xunit.console.exe AlteDor.Tests.dll -noshadow ${XUNIT_ARGS:-}) 2>&1 | tee "$out"
rc=${PIPESTATUS[0]}
set -e
total=$(grep -o 'Total: [0-9]*' "$out" | tail -1 | grep -o '[0-9]*' || echo 0)
failed=$(( $(grep -o 'Failed: [0-9]*' "$out" | tail -1 | grep -o '[0-9]*' || echo 0) + $(grep -o 'Errors: [0-9]*' "$out" | tail -1 | grep -o '[0-9]*' || echo 0) ))
echo "$((total - failed)) passed, $failed failed"
[ "$total" -gt 0 ] || exit 1
exit "$rc"
