#!/usr/bin/env bash
# Starts GARBENIX.uno in the working folder $1 (default ~/garbenix), laid as its C: drive.
set -e
here="$(cd "$(dirname "$0")/.." && pwd)"
d="${1:-$HOME/garbenix}"
bash "$here/stubs/cdrive.sh" "$d"
cd "$d"
LANG=de_DE.UTF-8 FONTCONFIG_FILE="$here/stubs/fonts.conf" exec mono "$here/001_GARBENIXuno/src/bin/Debug/net48/GARBENIX.uno.exe"
