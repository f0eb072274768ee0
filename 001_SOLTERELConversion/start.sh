#!/usr/bin/env bash
# Starts SOLTEREL Conversion (001) under Mono and Xvfb. local_data_drive.dat beside the .exe names the folder that holds
# the church's data: the older editions' data folders it converts from, and Pastoral_Care_14_Data, which the main
# program's installation lays out (002_SOLTEREL/start.sh --layout) and the conversion writes into.
# Usage, after `dotnet build Suite.slnx -c Release`: 001_SOLTERELConversion/start.sh [data folder, default /tmp/soltrel/]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
data="${1:-/tmp/soltrel/}"; data="${data%/}/"
"$root/002_SOLTEREL/start.sh" --layout "$data"
cd "$root/001_SOLTERELConversion/src/bin/Release"
echo "$data" > local_data_drive.dat
# A user's culture (money in $, dates as 12/15/2026), a window manager (build/desktop.sh) on the Xvfb display.
export LANG=en_US.UTF-8 MONO_IOMAP=all
exec "$root/build/desktop.sh" mono SOLTEREL_Conversion.exe
