#!/bin/bash
# scripts/setup.sh DIR [--no-tools]
# Writes DIR/odbcinst.ini (the Access-dialect driver, stubs/odbc) and DIR/odbc.ini (the six DSNs, each
# the SQLite file DIR/<DSN>.mdb), creates each missing file from its schema, then runs the upgrade
# tools NUTSUB110..114 on them as an update would (unless --no-tools). Safe to run again.
set -euo pipefail
ROOT=$(cd "$(dirname "$0")/.." && pwd)
[ $# -ge 1 ] || { echo "usage: $0 DIR [--no-tools]" >&2; exit 2; }
mkdir -p "$1"
DIR=$(cd "$1" && pwd)
DSNS="N_EntryDB N_DensoDB N_ValderiaDB HCAJukyuusha VALNENIXJukyuusha HCADaichou"

printf '[Access]\nDescription=Access-dialect ODBC driver stand-in over SQLite\nDriver=%s\n' \
    "$ROOT/out/lib/libaccessodbc.so" > "$DIR/odbcinst.ini"
: > "$DIR/odbc.ini"
for dsn in $DSNS; do
    printf '[%s]\nDriver=Access\nDatabase=%s\n\n' "$dsn" "$DIR/$dsn.mdb" >> "$DIR/odbc.ini"
done

for dsn in $DSNS; do
    [ -f "$DIR/$dsn.mdb" ] && continue
    sql="$ROOT/stubs/db/$dsn.sql"
    [ "$dsn" = N_EntryDB ] && sql="$ROOT/NEA01/db/N_EntryDB.sql"
    rm -f "$DIR/$dsn.mdb.new"
    (cd "$(dirname "$sql")" && sqlite3 -bail "$DIR/$dsn.mdb.new" < "$(basename "$sql")")
    mv "$DIR/$dsn.mdb.new" "$DIR/$dsn.mdb"
done

if [ "${2:-}" != "--no-tools" ]; then
    export ODBCSYSINI="$DIR" ODBCINI="$DIR/odbc.ini"
    # The tools refuse to run beside another copy of themselves: one setup at a time runs them.
    mkdir -p "$ROOT/out"
    exec 9> "$ROOT/out/.tools.lock"
    flock 9
    for tool in NUTSUB110 NUTSUB111 NUTSUB112 NUTSUB113 NUTSUB114; do
        exe="$ROOT/out/$tool/$tool"
        if [ ! -x "$exe" ]; then
            echo "setup: $exe not built (scripts/build.sh); skipped" >&2
            continue
        fi
        # A failed run leaves its log next to the tool (NUTSUB110 writes Err.log with a "\" path).
        logs=("$ROOT/out/$tool/$tool.log")
        [ $tool = NUTSUB110 ] && logs=("$ROOT/out/$tool/Err.log" "$ROOT/out/$tool\\Err.log")
        rm -f "${logs[@]}"
        rc=0
        (cd "$ROOT/out/$tool" && "$exe") || rc=$?
        for log in "${logs[@]}"; do
            if [ -f "$log" ]; then
                echo "setup: $tool failed (exit $rc):" >&2
                cat "$log" >&2
                echo >&2
                exit 1
            fi
        done
        [ $rc -eq 0 ] || { echo "setup: $tool failed (exit $rc)" >&2; exit 1; }
    done
    flock -u 9
fi

if [ -f "$ROOT/scripts/setup-windows.sh" ]; then
    bash "$ROOT/scripts/setup-windows.sh" "$DIR"
fi
# The transmission software's install makes its CSV folders (N_Denso.ini's defaults: <exe>\Csv\入力, 出力).
mkdir -p "$DIR/Csv/入力" "$DIR/Csv/出力"
echo "setup: $DIR ready"
