#!/usr/bin/env bash
# Starts the GARBENIX.mini stand-in: a serial port at $1 (default /tmp/garbenix-mini-tty) whose lines go to $2.
here="$(cd "$(dirname "$0")" && pwd)"
exec mono "$here/bin/Debug/net48/MiniDevice.exe" "$@"
