#!/usr/bin/env bash
# Starts SOLTEREL Directory (005) under Mono and Xvfb with its data in a folder on this machine, and the SMS gateway
# stand-in on 127.0.0.1 for its SMS window (004's). local_data_drive.dat beside the .exe names the data folder (made on
# first start); Sms_Gateway.dat names the SMS gateway. The directory itself comes from an import file (Import button).
# Usage, after `dotnet build Suite.slnx -c Release`: 005_SOLTERELDirectory/start.sh [data folder, default /tmp/directory-data/]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
data="${1:-/tmp/directory-data/}"; data="${data%/}/"
mkdir -p "$data" /tmp/directory-gateway /tmp/directory-run
# The program makes its SMS_Saved folder and keeps saved SMS in Sms_Saved (one folder on Windows).
mkdir -p "${data}Pastoral_Care_14_Data/Pastoral_Care_Directory/SMS_Saved"
ln -sfn SMS_Saved "${data}Pastoral_Care_14_Data/Pastoral_Care_Directory/Sms_Saved"
cd "$root/005_SOLTERELDirectory/src/bin/Release"
echo "$data" > local_data_drive.dat
# The gateway stops when its standard input ends: keep it open while the program runs.
tail -f /dev/null | mono "$root/stubs/SmsGateway/bin/Release/SmsGateway.exe" 8026 /tmp/directory-gateway &
trap 'pkill -P $$ tail' EXIT
echo http://127.0.0.1:8026/ > Sms_Gateway.dat
# A user's culture (money in $, dates as 12/15/2026), a window manager (build/desktop.sh) on the Xvfb display.
export LANG=en_US.UTF-8 MONO_IOMAP=all TMPDIR=/tmp/directory-run
"$root/build/desktop.sh" mono SOLTEREL_Directory.exe
