#!/usr/bin/env bash
# Stand-in for the Windows C: drive: lays the working folder $1 so that the program's names
# c:/BOPVuno, c:/bopvuno, c:/BOPVUNO, .../screenshots and the backslash names c:\BOPVuno\...
# (single file names on Linux) all meet in one folder, c:/BOPVuno. Start the program in $1.
set -e
d="${1:?working folder}"
b="$d/c:/BOPVuno"
mkdir -p "$b/log" "$b/screenshots"
ln -sfn BOPVuno "$d/c:/bopvuno"
ln -sfn BOPVuno "$d/c:/BOPVUNO"
ln -sfn screenshots "$b/Screenshots"
ln -sfn "c:/BOPVuno/log" "$d/c:\\BOPVuno\\log"
ln -sfn "c:/BOPVuno/EPEX.json" "$d/c:\\BOPVuno\\EPEX.json"
y=$(date +%Y)
for j in $((y - 1)) $y $((y + 1)); do ln -sfn "c:/BOPVuno/EPEX$j.json" "$d/c:\\BOPVuno\\EPEX$j.json"; done
