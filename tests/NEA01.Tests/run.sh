#!/bin/bash
# tests/NEA01.Tests/run.sh [xunit.console options, e.g. -method NEA01.Tests.LogOnTests.X]
# Builds NEA01.Tests (with NEA01) into out/NEA01.Tests, copies it into a fresh run folder, makes that
# folder the DSNs' folder (scripts/setup.sh: the .mdb files sit next to NEA01.exe, as the program's
# compaction expects), keeps pristine copies of the .mdb files for the tests' resets, and runs xunit's
# console runner under Mono and Xvfb. -noshadow keeps NEA01.exe's location (My.Application.Info.DirectoryPath)
# in the run folder. Its closing line: "   NEA01.Tests  Total: N, Errors: E, Failed: F, Skipped: S, Time: ..."
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/../.." && pwd)
cd "$ROOT"
dotnet build tests/NEA01.Tests/NEA01.Tests.vbproj -nologo -v q -clp:NoSummary -o out/NEA01.Tests
RUN=$(mktemp -d /tmp/nea01-tests.XXXXXX)
cp -a out/NEA01.Tests/. "$RUN/"
bash scripts/setup.sh "$RUN" > "$RUN/setup.log" 2>&1 || { cat "$RUN/setup.log" >&2; exit 1; }
mkdir -p "$RUN/pristine"
cp "$RUN"/*.mdb "$RUN/pristine/"
. scripts/env.sh "$RUN"
RUNNER=$(ls -d "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
cd "$RUN"
rc=0
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$RUNNER" "$RUN/NEA01.Tests.exe" -noshadow "$@" || rc=$?
[ -n "${KEEP_RUN:-}" ] && echo "run folder kept: $RUN" || rm -rf "$RUN"
exit $rc
