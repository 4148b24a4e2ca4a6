#!/bin/bash
# scripts/deps.sh: installs the Debian packages the build, the stand-ins and the tests need, when missing.
set -euo pipefail
PACKAGES="unixodbc unixodbc-dev libsqliteodbc sqlite3 gcc make mono-complete xvfb xauth fonts-ipafont"
missing=""
for p in $PACKAGES; do
    dpkg -s "$p" > /dev/null 2>&1 || missing="$missing $p"
done
[ -z "$missing" ] && exit 0
echo "deps: installing$missing"
SUDO=""; [ "$(id -u)" -eq 0 ] || SUDO=sudo
$SUDO apt-get update -q
DEBIAN_FRONTEND=noninteractive $SUDO apt-get install -y -q $missing
