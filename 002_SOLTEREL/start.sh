#!/usr/bin/env bash
# Starts Pastoral Care (002, SOLTEREL) under Mono and Xvfb as it starts on a computer where it has just been installed.
# The program reads, beside SOLTEREL.exe, local_data_drive.dat (the data drive) and master/ (SOLTEREL_Family.Pas and
# SOLTEREL_Global.Pas, made at build by MakeMaster from 002's schema, Master.targets); in the data folder, Pastoral_Care_14_Data with
# Local_settings/Initial.Rec (the edition: here a new installation, so the start asks for Evaluation or Purchased) and
# the folders it copies the databases into (Global, Church1, Training, Training/Global). The code spells the settings
# folder Local_settings, Local_Settings and local_settings (one folder on Windows): the other two link to the first.
# Usage, after `dotnet build Suite.slnx -c Release`: 002_SOLTEREL/start.sh [data folder, default /tmp/solterel/]
# `002_SOLTEREL/start.sh --layout <data folder>` lays out the data folder only (003's start and the tests use it).
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
layout_only=0; [ "${1:-}" = --layout ] && { layout_only=1; shift; }
data="${1:-/tmp/solterel/}"; data="${data%/}/"
pc="${data}Pastoral_Care_14_Data"
mkdir -p "$pc"; cd "$pc"
# The data folder as an installation lays it out: the tree Networking_Make_Network makes in a network folder (the shared
# folders, Church1-7 and Training with their backup, history and portrait folders, Cloud_Host's), and the settings
# folder's queues, previews and custom report templates (set_path1), which the code writes into and nothing makes.
mkdir -p Local_settings/{Custom_Templates,Report_Preview,Report_Preview_User} \
  Local_settings/Email_Queue/{Email_To_Send,Email_Error_Send,Email_Retrieve_View,Email_Current_Edit,Email_Queue_Edit,Email_Log/Email_Connection,Email_Log/Email_Failed} \
  Local_settings/Sms_Queue/{Sms_To_Send,Sms_Error_Send,Sms_Log/Sms_Failed} \
  Local_settings/Cloud_Guest/{Edit_File,Unpack,Sessions,Sessions_Archive,Log} Cloud/{Church1/Portrait,Church1/Nbook,Global} \
  Error_Log Update/RollBack{1..10} Audio Export Directory_Setup/Compile List_Setup/Compile Reports CarePlus Letter Global Images Custom/Export \
  SMS Email Email_Signature Logo Smartphone/Template Training/{Audio,Custom/Export,Global,Export,Reports,CarePlus,Letter,Email,Email_Signature,SMS,Logo} \
  Cloud_Host/{Backup,Cloud_Host_Compile/Compact,Cloud_Host_Update/{Conflict,Conflict_Unpack,Log,Manage_Records,Queue,Queue_Temp,Unpack},History,Package,Report_Preview_User}
for church in Church{1..7} Training; do mkdir -p $church/{Compact/Backup,Nbook,Backup{1..5},Portrait,Roster_History,Sms_History,Email_History}; done
# The other spellings the code gives these folders (one folder each on Windows) link to them (Mono 6 maps the
# backslashes of MONO_IOMAP=all, not the letter case), also in the network folder that Local_settings/Network.dat names.
link() { [ -e "$2" ] || ln -s "$1" "$2"; }
for spelling in Local_Settings local_settings; do link Local_settings $spelling; done
spellings() {
for f in Export Images Letter Custom Logo; do link $f ${f,,}; done
link List_Setup list_Setup; link Compile Directory_Setup/compile; link Compile List_Setup/compile
for f in Global Export Letter Custom Reports Logo; do link $f Training/${f,,}; done
for church in Church{1..7} Training; do
  link Compact $church/compact; link Backup $church/Compact/backup; link Nbook $church/NBook; link Portrait $church/portrait
  link Roster_History $church/Roster_history; link Sms_History $church/SMS_history
  link Email_History $church/Email_history; link Email_History $church/email_history
done
}
spellings
net=$(cat Local_settings/Network.dat 2>/dev/null || true); net="${net//\\//}"
[ -z "$net" ] || [ ! -d "$net" ] || (cd "$net" && spellings) 2>/dev/null || true
[ -e Local_settings/Initial.Rec ] || printf '\xb9\xd4\x73\x56' > Local_settings/Initial.Rec
[ $layout_only = 0 ] || exit 0
# Beside SOLTEREL.exe: the data drive, and the SMS gateway stand-in (stubs/SmsGateway) that Sms_Gateway.dat names.
cd "$root/002_SOLTEREL/src/bin/Release"
echo "$data" > local_data_drive.dat
mkdir -p /tmp/solterel-gateway
# The gateway stops when its standard input ends: keep it open while the program runs.
tail -f /dev/null | mono "$root/stubs/SmsGateway/bin/Release/SmsGateway.exe" 8027 /tmp/solterel-gateway &
trap 'pkill -P $$ tail' EXIT
echo http://127.0.0.1:8027/ > Sms_Gateway.dat
# As an installation does, the conversion (001), email queue (006) and SMS queue programs stand beside SOLTEREL.exe,
# where it starts them (root_path); they read the same local_data_drive.dat and Sms_Gateway.dat.
for p in 001_SOLTERELConversion/src 006_SOLTERELEmailQueue/src SmsQueue; do cp "$root/$p/bin/Release/"SOLTEREL_*.exe* .; done
# Mono runs a .exe that Process.Start is given, but takes the folder of root_path & name (".../Release\X.exe") to be the
# one above, where it doesn't find the program's assemblies: MONO_PATH names this folder to the programs 002 starts.
export MONO_PATH="$PWD"
# A user's culture (money in $, dates as 12/15/2026), a window manager (build/desktop.sh) on the Xvfb display.
export LANG=en_US.UTF-8 MONO_IOMAP=all
# The display stays while a program 002 started (its own restart, the conversion, the queues) still runs, as a desktop does after 002 ends.
# Its own restart (Application.Restart, as after Create a new Network Folder) gets the layout again, a network folder's with it.
"$root/build/desktop.sh" sh -c 'mono SOLTEREL.exe; while pgrep -s 0 -f "[/\\]SOLTEREL[A-Za-z_]*[.]exe" >/dev/null; do "$0" --layout "$1"; sleep 1; done' "$root/002_SOLTEREL/start.sh" "$data"
