#!/usr/bin/env bash
# Starts the Email Queue (006) under Mono and Xvfb with its data in a folder on this machine.
# local_data_drive.dat beside the .exe names the data folder (absolute, ending in /); Email_Setup.dat is the settings file
# that the main program hands over (server, port, sender...), which 006 deletes at every start, so it is written each time.
# Usage, after `dotnet build Suite.slnx -c Release`: 006_SOLTERELEmailQueue/start.sh [data folder, default /tmp/solterel-data]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
D="${1:-/tmp/solterel-data}"
Q="$D/Pastoral_Care_14_Data/Local_settings/Email_Queue"
mkdir -p "$Q/Email_To_Send" "$Q/Email_Error_Send" "$Q/Email_Queue_Edit" "$Q/Email_Log/Email_Connection" "$Q/Email_Log/Email_Failed" "$D/Pastoral_Care_14_Data/Error_Log"
cd "$root/006_SOLTERELEmailQueue/src/bin/Release"
echo "$D/" > local_data_drive.dat
printf '%s\n' 127.0.0.1 0 "" "" 0 0 0 0 0 25 0 office@example.org "Church Office" 0 0 0 0 0 0 "" 0 0 > "$Q/Email_Setup.dat"
MONO_IOMAP=all exec xvfb-run -a mono SOLTEREL_Email_Queue.exe
