#!/usr/bin/env bash
# Runs the device stand-in in a network namespace of its own (needs root) for the devices the
# program reaches by a bare IP on port 80 (P1 meter): GARBENIX.uno's own web server holds *:80.
# There the stand-in answers at 10.200.0.2 (Modbus 502, HTTP 80); the namespace goes when it ends.
# Usage: netns.sh VALUES LOG
set -e
here="$(cd "$(dirname "$0")" && pwd)"
ns=garbenix-dev
ip netns add $ns
trap 'ip netns del $ns' EXIT
ip link add garbenix-dev0 type veth peer name eth0 netns $ns
ip addr add 10.200.0.1/24 dev garbenix-dev0
ip link set garbenix-dev0 up
ip netns exec $ns ip addr add 10.200.0.2/24 dev eth0
ip netns exec $ns ip link set eth0 up
ip netns exec $ns ip link set lo up
ip netns exec $ns mono "$here/bin/Debug/net48/DeviceSim.exe" "$1" "$2" 502 80 0.0.0.0
