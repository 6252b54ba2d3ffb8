#!/usr/bin/env bash
# Builds ZALRINIX One and its tests, then runs every test under Mono (under Xvfb without a display).
set -euo pipefail
ROOT="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$ROOT/tests/ZALRINIXOne.Tests.vbproj" -nologo -v q -clp:ErrorsOnly
OUT="$ROOT/tests/bin/Debug"
RUNNER="$(cat "$OUT/runner.path")"
cd "$OUT"
if [ -z "${DISPLAY:-}" ]; then
    xvfb-run -a mono "$RUNNER" ZALRINIXOne.Tests.dll -noshadow -parallel none "$@"
else
    mono "$RUNNER" ZALRINIXOne.Tests.dll -noshadow -parallel none "$@"
fi
