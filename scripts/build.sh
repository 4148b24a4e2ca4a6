#!/bin/bash
# scripts/build.sh: Debian packages, the C stand-ins (stubs/*/Makefile -> out/lib) and every program
# (-> out/<NAME>). A project file that is not there yet is skipped; one that fails to build does not
# stop the others, and the script then exits non-zero.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
cd "$ROOT"
bash scripts/deps.sh

for mk in stubs/*/Makefile; do
    make -s -C "$(dirname "$mk")"
done

# NAME project: one line per program.
PROGRAMS="
NUTSUB110 NUTSUB/src/NUTSUB.vbproj
NUTSUB111 NUTSUB111/src/NUTSUB111.csproj
NUTSUB112 NUTSUB112/src/NUTSUB112.csproj
NUTSUB113 NUTSUB113/src/NUTSUB113.csproj
NUTSUB114 NUTSUB114/src/NUTSUB114.csproj
NEA01 NEA01/src/NEA01.vbproj
"
failed=""
while read -r name proj; do
    [ -n "$name" ] || continue
    if [ ! -f "$proj" ]; then
        echo "build: $proj not there yet; $name skipped" >&2
        continue
    fi
    echo "build: $name"
    dotnet build "$proj" -nologo -v q -clp:NoSummary -o "out/$name" || failed="$failed $name"
done <<< "$PROGRAMS"
if [ -n "$failed" ]; then
    echo "build: failed:$failed" >&2
    exit 1
fi
