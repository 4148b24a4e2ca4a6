#!/bin/bash
# scripts/test.sh: builds everything, then runs every test runner and ends with "N passed, N failed".
# Exits non-zero when anything failed (a runner that gives no summary counts as one failure).
set -uo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
cd "$ROOT"
PASSED=0 FAILED=0
OUT=$(mktemp)
trap 'rm -f "$OUT"' EXIT

count() { # count PASSED FAILED: adds one runner's figures
    PASSED=$((PASSED + $1)) FAILED=$((FAILED + $2))
}

# dotnet_runner DIR: an xunit project that runs on .NET (`dotnet test`).
dotnet_runner() {
    [ -d "$1" ] || return 0
    echo "== $1"
    dotnet test "$1" 2>&1 | tee "$OUT"
    local line
    line=$(grep -E '(Passed|Failed)! +- +Failed: +[0-9]+, Passed: +[0-9]+' "$OUT" | tail -1)
    if [ -z "$line" ]; then count 0 1; return; fi
    count "$(sed -E 's/.*Passed: +([0-9]+).*/\1/' <<< "$line")" \
          "$(sed -E 's/.*Failed: +([0-9]+).*/\1/' <<< "$line")"
}

# mono_runner DIR: an xunit project built for net48, run under Mono in a virtual display by its own
# run.sh (fresh databases next to NEA01.exe; xunit.runner.console).
mono_runner() {
    [ -d "$1" ] || return 0
    echo "== $1"
    bash "$1/run.sh" 2>&1 | tee "$OUT"
    local line
    line=$(grep -E 'Total: +[0-9]+, Errors: +[0-9]+, Failed: +[0-9]+, Skipped: +[0-9]+' "$OUT" | tail -1)
    if [ -z "$line" ]; then count 0 1; return; fi
    local total errors failed skipped
    read -r total errors failed skipped < <(sed -E 's/.*Total: +([0-9]+), Errors: +([0-9]+), Failed: +([0-9]+), Skipped: +([0-9]+).*/\1 \2 \3 \4/' <<< "$line")
    count $((total - errors - failed - skipped)) $((errors + failed))
}

if ! bash scripts/build.sh; then
    echo "== build failed"
    count 0 1
fi

dotnet_runner tests/Tools.Tests
dotnet_runner tests/NUTSUB.Tests
mono_runner tests/NEA01.Tests

echo "$PASSED passed, $FAILED failed"
[ "$FAILED" -eq 0 ]
