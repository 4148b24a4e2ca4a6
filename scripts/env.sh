# Sourced: `. scripts/env.sh DIR` points ODBC at the DSNs that scripts/setup.sh wrote in DIR and
# sets what the program expects of Windows (backslash paths, Japanese culture).
_envdir=$(cd "${1:?usage: . scripts/env.sh DIR}" && pwd)
export ODBCSYSINI="$_envdir" ODBCINI="$_envdir/odbc.ini"
# ja_JP.SJIS: Japanese culture and Japanese Windows' system code page (Encoding.Default = Shift_JIS),
# which the program's kanji check and byte counts rely on.
export MONO_IOMAP=all LANG=ja_JP.SJIS
export MONO_REGISTRY_PATH="${MONO_REGISTRY_PATH:-$_envdir/registry}"
export NEA01_WININI="$_envdir/win.ini" NEA01_PRINTDIR="$_envdir/Print"
unset _envdir
