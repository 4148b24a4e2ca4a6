#!/bin/bash
# setup-windows.sh DIR: writes what a Windows install would leave for NEA01 in DIR:
#  - DIR/win.ini (only when missing) with the default printer entry [windows] device=..., read by
#    the GetProfileString stand-in (stubs/win32) through NEA01_WININI=DIR/win.ini;
#  - the registry value HKEY_CLASSES_ROOT\<RegistryPath>\Version that NEAGWT compares with the
#    newest N9010_VERSIONTBL row of DIR/N_ValderiaDB.mdb. RegistryPath comes from
#    [NAA01 Information] of DIR/N_ValderiaEx.ini (or the one shipped in NEA01/src). Mono keeps
#    ClassesRoot in files under $MONO_REGISTRY_PATH/ClassesRoot (default here: DIR/registry).
set -euo pipefail

DIR=$(cd "${1:?usage: setup-windows.sh DIR}" && pwd)
ROOT=$(cd "$(dirname "$0")/.." && pwd)

if [ ! -f "$DIR/win.ini" ]; then
    printf '[windows]\r\ndevice=Print Folder,winspool,FILE:\r\n' > "$DIR/win.ini"
fi

INI="$DIR/N_ValderiaEx.ini"
[ -f "$INI" ] || INI="$ROOT/NEA01/src/N_ValderiaEx.ini"
KEY=$(sed '1s/^\xEF\xBB\xBF//; s/\r$//' "$INI" | awk '
    /^[ \t]*\[/ { s = $0; sub(/^[ \t]*\[[ \t]*/, "", s); sub(/[ \t]*\].*$/, "", s); in_sec = (tolower(s) == "naa01 information"); next }
    in_sec && index($0, "=") {
        k = substr($0, 1, index($0, "=") - 1); v = substr($0, index($0, "=") + 1)
        gsub(/^[ \t]+|[ \t]+$/, "", k); gsub(/^[ \t]+|[ \t]+$/, "", v)
        if (tolower(k) == "registrypath") { print v; exit }
    }')
if [ -z "$KEY" ]; then
    echo "setup-windows: no [NAA01 Information] RegistryPath in $INI" >&2
    exit 1
fi

VERSION=$(sqlite3 "$DIR/N_ValderiaDB.mdb" \
    "SELECT N9010_VERSION FROM N9010_VERSIONTBL ORDER BY N9010_RELEASEDATE DESC LIMIT 1;")
if ! [[ "$VERSION" =~ ^([0-9]+)\.([0-9]+)\.([0-9]+)$ ]] || [ "${BASH_REMATCH[1]}" -gt 255 ] ||
    [ "${BASH_REMATCH[2]}" -gt 255 ] || [ "${BASH_REMATCH[3]}" -gt 65535 ]; then
    echo "setup-windows: N9010_VERSIONTBL version '$VERSION' is not a.b.c (as NEAGWT reads it)" >&2
    exit 1
fi
# NEAGWT reads the DWORD as hex AABBCCCC and shows it as a.b.c; Mono stores it as a signed int.
VALUE=$(( (10#${BASH_REMATCH[1]} << 24) | (10#${BASH_REMATCH[2]} << 16) | 10#${BASH_REMATCH[3]} ))
[ "$VALUE" -le 2147483647 ] || VALUE=$(( VALUE - 4294967296 ))

# Mono stores each key as a folder (names lower-cased) holding values.xml.
KEYDIR="${MONO_REGISTRY_PATH:-$DIR/registry}/ClassesRoot/$(printf '%s' "$KEY" | tr '\\' '/' | tr '[:upper:]' '[:lower:]')"
mkdir -p "$KEYDIR"
printf '<values>\n<value name="Version" type="int">%s</value>\n</values>\n' "$VALUE" > "$KEYDIR/values.xml"
echo "setup-windows: $DIR/win.ini; HKCR\\$KEY\\Version = $VERSION ($KEYDIR/values.xml)"
