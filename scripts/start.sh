#!/bin/bash
# scripts/start.sh NAME: builds when needed, sets up the databases in out/NEA01 and runs the program
# NAME: NEA01 (the entry program, under Mono; in Xvfb when there is no display) or one of the upgrade
# tools NUTSUB110..NUTSUB114 (each run once on those databases; its exit code is passed on).
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
NAME=${1:?usage: scripts/start.sh NEA01|NUTSUB110|NUTSUB111|NUTSUB112|NUTSUB113|NUTSUB114}
case "$NAME" in
    NEA01) exe="$ROOT/out/NEA01/NEA01.exe" ;;
    NUTSUB11[0-4]) exe="$ROOT/out/$NAME/$NAME" ;;
    *) echo "start: unknown program $NAME" >&2; exit 2 ;;
esac
if [ ! -e "$exe" ] || [ ! -e "$ROOT/out/lib/libaccessodbc.so" ]; then
    bash "$ROOT/scripts/build.sh" || true
    [ -e "$exe" ] || { echo "start: $exe could not be built" >&2; exit 1; }
fi
DIR="$ROOT/out/NEA01"
if [ "$NAME" = NEA01 ]; then
    bash "$ROOT/scripts/setup.sh" "$DIR"
else
    bash "$ROOT/scripts/setup.sh" "$DIR" --no-tools
fi
. "$ROOT/scripts/env.sh" "$DIR"
if [ "$NAME" != NEA01 ]; then
    cd "$ROOT/out/$NAME"
    # A failed run leaves its log next to the tool (NUTSUB110: Err.log, written with a "\" path).
    logs=("$NAME.log" Err.log "../$NAME\\Err.log")
    rm -f "${logs[@]}"
    rc=0
    "$exe" || rc=$?
    for log in "${logs[@]}"; do
        if [ -f "$log" ]; then cat "$log"; echo; fi
    done
    echo "$NAME exit code $rc"
    exit $rc
fi
cd "$DIR"
if [ -z "${DISPLAY:-}" ]; then
    exec xvfb-run -a mono "$exe"
fi
exec mono "$exe"
