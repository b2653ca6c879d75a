#!/bin/bash
# Starts one of the two programs with the unit stand-in on COM3, as a user runs it:
#   ./start.sh hid|rw [serial|hid] [tags file] [program arguments...]
# hid is frmHID (ReaderSetting.exe), rw is frmRWSetting (RWSetting.exe); the unit starts in
# serial mode unless hid is given; the tags file defaults to stubs/UnitStandIn/tags.txt.
set -e
root=$(cd "$(dirname "$0")" && pwd)
case "$1" in
    hid) dir=ReaderSetting/src/bin/Debug/net48 exe=ReaderSetting.exe ;;
    rw) dir=ReaderSetting/RWSetting/bin/Debug/net48 exe=RWSetting.exe ;;
    *) echo "usage: $0 hid|rw [serial|hid] [tags file] [program arguments...]" >&2; exit 2 ;;
esac
mode=${2:-serial}
tags=$(realpath "${3:-$root/stubs/UnitStandIn/tags.txt}")
shift $(($# < 3 ? $# : 3))
cd "$root/$dir"
rm -f COM3 unit.log
socat PTY,link=COM3,raw,echo=0 EXEC:"mono $root/stubs/UnitStandIn/bin/Debug/net48/UnitStandIn.exe COM3 $mode $tags 110 131125 0402 04D8 F101" 2>unit.log &
unit=$!
trap 'kill $unit 2>/dev/null' EXIT
until grep -q START unit.log 2>/dev/null; do sleep 0.1; done
[ -e /dev/snd ] || export ALSA_CONFIG_PATH="$root/stubs/alsa/asound.conf"
export FONTCONFIG_FILE="$root/stubs/fonts/fonts.conf"
LD_PRELOAD="$root/stubs/bin/libserialshim.so" mono "$exe" "$@"
