#!/usr/bin/env bash
# Starts GARBENIXminiconfig in the folder $1 (default: the current one) with the pty shim preloaded,
# so that its serial port opens the stand-in's pseudo-terminal.
here="$(cd "$(dirname "$0")" && pwd)"
mkdir -p "${1:-.}" && cd "${1:-.}"
FONTCONFIG_FILE="$here/../fonts.conf" LD_PRELOAD="$here/bin/Debug/net48/libptyserial.so" exec mono "$here/../../002_GARBENIXminiconfig/src/bin/Debug/net48/GARBENIXminiconfig.exe"
