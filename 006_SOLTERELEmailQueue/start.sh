#!/usr/bin/env bash
# Starts the Email Queue (006) under Mono and Xvfb with its data in a folder on this machine.
# local_data_drive.dat beside the .exe names the data folder (absolute, ending in /); Email_Setup.dat is the settings file
# that the main program hands over (server, port, sender..., and on line 20 the family database of the church it has
# loaded, whose names Email_Edit's Add names lists), which 006 deletes at every start, so it is written each time.
# The queue is installed with the main program: its data folder is laid out as 002's (002_SOLTEREL/start.sh --layout),
# and the church's family database (Church1's) is the master one until the main program has filled it.
# Usage, after `dotnet build Suite.slnx -c Release`: 006_SOLTERELEmailQueue/start.sh [data folder, default /tmp/solterel-data]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
D="${1:-/tmp/solterel-data}"; D="${D%/}/"
"$root/002_SOLTEREL/start.sh" --layout "$D"
Q="${D}Pastoral_Care_14_Data/Local_settings/Email_Queue"
db="${D}Pastoral_Care_14_Data/Church1/SOLTEREL_Family.Pas"
[ -e "$db" ] || cp "$root/002_SOLTEREL/src/bin/Release/master/SOLTEREL_Family.Pas" "$db"
cd "$root/006_SOLTERELEmailQueue/src/bin/Release"
echo "$D" > local_data_drive.dat
printf '%s\n' 127.0.0.1 0 "" "" 0 0 0 0 0 25 0 office@example.org "Church Office" 0 0 0 0 0 0 "$db" 0 0 > "$Q/Email_Setup.dat"
# A user's culture (money in $, dates as 12/15/2026), a window manager (build/desktop.sh) on the Xvfb display.
export LANG=en_US.UTF-8 MONO_IOMAP=all
exec "$root/build/desktop.sh" mono SOLTEREL_Email_Queue.exe
