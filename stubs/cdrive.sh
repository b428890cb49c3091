#!/usr/bin/env bash
# Stand-in for the Windows C: drive: lays the working folder $1 so that the program's names
# c:/BOPVuno, c:/bopvuno, c:/BOPVUNO, .../screenshots and c:\BOPVuno\log
# all meet in one folder, c:/BOPVuno. The backslash names are single file names on Linux; only
# the log folder is named both ways, so only it is linked. Start the program in $1.
set -e
d="${1:?working folder}"
b="$d/c:/BOPVuno"
mkdir -p "$b/log" "$b/screenshots"
ln -sfn BOPVuno "$d/c:/bopvuno"
ln -sfn BOPVuno "$d/c:/BOPVUNO"
ln -sfn screenshots "$b/Screenshots"
ln -sfn "c:/BOPVuno/log" "$d/c:\\BOPVuno\\log"
