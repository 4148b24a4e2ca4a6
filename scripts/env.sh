# Sourced: `. scripts/env.sh DIR` points ODBC at the DSNs that scripts/setup.sh wrote in DIR and
# sets what the program expects of Windows (backslash paths, Japanese culture).
_envdir=$(cd "${1:?usage: . scripts/env.sh DIR}" && pwd)
export ODBCSYSINI="$_envdir" ODBCINI="$_envdir/odbc.ini"
export MONO_IOMAP=all LANG=ja_JP.UTF-8
export MONO_REGISTRY_PATH="${MONO_REGISTRY_PATH:-$_envdir/registry}"
export NEA01_WININI="$_envdir/win.ini" NEA01_PRINTDIR="$_envdir/Print"
unset _envdir
