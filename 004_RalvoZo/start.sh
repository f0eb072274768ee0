#!/usr/bin/env bash
# Starts RalvoZo (004) under Mono and Xvfb with its data in a folder on this machine, and the SMS gateway stand-in on 127.0.0.1.
# local_data_drive.dat beside the .exe names the data folder (the program makes its own folder there on first start; the
# installation lays out Pastoral_Care_14_Data's Local_settings and Update, where the update check downloads);
# Sms_Gateway.dat names the SMS gateway.
# Usage, after `dotnet build Suite.slnx -c Release`: 004_RalvoZo/start.sh [data folder, default /tmp/ralvozo-data/]
# `004_RalvoZo/start.sh --layout <data folder>` lays out the data folder only (the tests use it).
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
layout_only=0; [ "${1:-}" = --layout ] && { layout_only=1; shift; }
data="${1:-/tmp/ralvozo-data/}"; data="${data%/}/"
mkdir -p "${data}Pastoral_Care_14_Data/Local_settings" "${data}Pastoral_Care_14_Data/Update"
# The program makes its SMS_Saved folder and keeps saved SMS in Sms_Saved (one folder on Windows).
mkdir -p "${data}Pastoral_Care_14_Data/Pastoral_Care_Communicator/SMS_Saved"
ln -sfn SMS_Saved "${data}Pastoral_Care_14_Data/Pastoral_Care_Communicator/Sms_Saved"
[ $layout_only = 0 ] || exit 0
mkdir -p /tmp/ralvozo-gateway /tmp/ralvozo-run
cd "$root/004_RalvoZo/src/bin/Release"
echo "$data" > local_data_drive.dat
# The gateway stops when its standard input ends: keep it open while the program runs.
tail -f /dev/null | mono "$root/stubs/SmsGateway/bin/Release/SmsGateway.exe" 8025 /tmp/ralvozo-gateway &
trap 'pkill -P $$ tail' EXIT
echo http://127.0.0.1:8025/ > Sms_Gateway.dat
# A user's culture (money in $, dates as 12/15/2026), a window manager (build/desktop.sh) on the Xvfb display.
export LANG=en_US.UTF-8 MONO_IOMAP=all TMPDIR=/tmp/ralvozo-run
"$root/build/desktop.sh" mono RalvoZo.exe
