#!/usr/bin/env bash
# Starts the Cloud Host (003, SyneRel) under Mono and Xvfb, as it starts on a computer where the main program
# (002, Pastoral Care) is installed. The host reads what that installation leaves: beside the folder of SyneRel.exe,
# local_data_drive.dat (the data drive) and master/SOLTEREL_Global.Pas; in the data folder, Local_Settings/Initial.Rec
# (the edition: here a new installation, which runs as the evaluation) and Local_Settings/Cloud_Version.dat, and the
# folders the installation lays out (002's start.sh --layout: Church1-7, Cloud_Host's compile, update, history and package folders).
# This lays those out once (the master database made by MakeMaster from 002's schema) and starts the program with a
# window manager and a system tray (build/desktop.sh --tray): the program shows only its tray icon, whose menu (a right
# click on the icon at the screen's bottom right) opens its windows.
# Usage, after `dotnet build Suite.slnx -c Release`: 003_SyneRel/start.sh [data folder, default /tmp/synerel/]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
data="${1:-/tmp/synerel/}"; data="${data%/}/"
"$root/002_SOLTEREL/start.sh" --layout "$data"
cd "$root/003_SyneRel/src/bin"
mkdir -p master
[ -e master/SOLTEREL_Global.Pas ] || mono "$root/002_SOLTEREL/tools/MakeMaster/bin/Release/MakeMaster.exe" \
  "$root/002_SOLTEREL/src/Schema/SOLTEREL_Global.sql" master/SOLTEREL_Global.Pas
echo "$data" > local_data_drive.dat
settings="${data}Pastoral_Care_14_Data/Local_Settings"
[ -e "$settings/Cloud_Version.dat" ] || printf '14.0.125\r\n' > "$settings/Cloud_Version.dat"
cd Release
# A user's culture (money in $, dates as 12/15/2026).
export LANG=en_US.UTF-8 MONO_IOMAP=all
exec "$root/build/desktop.sh" --tray mono SyneRel.exe
