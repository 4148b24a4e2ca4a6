#!/bin/bash
# scripts/deps.sh: installs the Debian packages the build, the stand-ins and the tests need, when missing.
set -euo pipefail
SUDO=""; [ "$(id -u)" -eq 0 ] || SUDO=sudo
PACKAGES="unixodbc unixodbc-dev libsqliteodbc sqlite3 gcc make mono-complete xvfb xauth xdotool fonts-ipafont locales"
missing=""
for p in $PACKAGES; do
    dpkg -s "$p" > /dev/null 2>&1 || missing="$missing $p"
done
if [ -n "$missing" ]; then
    echo "deps: installing$missing"
    $SUDO apt-get update -q
    DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q $missing
fi
# NEA01 runs with Japanese Windows' system code page (932, Shift_JIS): see scripts/env.sh.
locale -a | grep -qix 'ja_JP.sjis' || $SUDO localedef -i ja_JP -f SHIFT_JIS ja_JP.SJIS --no-warnings=ascii ||
    locale -a | grep -qix 'ja_JP.sjis'
