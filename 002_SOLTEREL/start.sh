#!/usr/bin/env bash
# Starts Pastoral Care (002, SOLTEREL) under Mono and Xvfb as it starts on a computer where it has just been installed.
# The program reads, beside SOLTEREL.exe, local_data_drive.dat (the data drive) and master/ (SOLTEREL_Family.Pas and
# SOLTEREL_Global.Pas, made at build by MakeMaster from 002's schema, Master.targets); in the data folder, Pastoral_Care_14_Data with
# Local_settings/Initial.Rec (the edition: here a new installation, so the start asks for Evaluation or Purchased) and
# the folders it copies the databases into (Global, Church1, Training, Training/Global). The code spells the settings
# folder Local_settings, Local_Settings and local_settings (one folder on Windows): the other two link to the first.
# Usage, after `dotnet build Suite.slnx -c Release`: 002_SOLTEREL/start.sh [data folder, default /tmp/solterel/]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
data="${1:-/tmp/solterel/}"
cd "$root/002_SOLTEREL/src/bin/Release"
echo "$data" > local_data_drive.dat
pc="$data/Pastoral_Care_14_Data"
mkdir -p "$pc/Local_settings" "$pc/Global" "$pc/Church1" "$pc/Training/Global" "$pc/Update"
# The church folders an installation lays out (Networking_Make_Network), which backups, histories and letters write into.
for church in Church1 Training; do
  for f in Backup1 Backup2 Backup3 Backup4 Backup5 Compact/Backup Nbook Portrait Email_History Roster_History Sms_History Audio Custom/Export Export Reports CarePlus Letter Email Email_Signature SMS Logo; do mkdir -p "$pc/$church/$f"; done
done
for spelling in Local_Settings local_settings; do [ -e "$pc/$spelling" ] || ln -s Local_settings "$pc/$spelling"; done
# Compact/Backup is spelled Compact\backup where a restore keeps the data it replaces.
for church in Church1 Training; do [ -e "$pc/$church/Compact/backup" ] || ln -s Backup "$pc/$church/Compact/backup"; done
# Letter and Custom are spelled letter and custom in places (the registry's letters, the report tree's custom reports).
for church in Church1 Training; do for f in Letter Custom; do l=$(echo $f | tr A-Z a-z); [ -e "$pc/$church/$l" ] || ln -s $f "$pc/$church/$l"; done; done
# The directory export writes the records into Directory_Setup\Compile and zips them from Directory_Setup\compile.
mkdir -p "$pc/Directory_Setup/Compile"; [ -e "$pc/Directory_Setup/compile" ] || ln -s Compile "$pc/Directory_Setup/compile"
[ -e "$pc/Local_settings/Initial.Rec" ] || printf '\xb9\xd4\x73\x56' > "$pc/Local_settings/Initial.Rec"
# The SMS gateway stand-in (stubs/SmsGateway) that Sms_Gateway.dat names; it stops when its standard input ends.
mkdir -p /tmp/solterel-gateway
tail -f /dev/null | mono "$root/stubs/SmsGateway/bin/Release/SmsGateway.exe" 8027 /tmp/solterel-gateway &
trap 'pkill -P $$ tail' EXIT
echo http://127.0.0.1:8027/ > Sms_Gateway.dat
# As an installation does, the conversion (001), email queue (006) and SMS queue programs stand beside SOLTEREL.exe,
# where it starts them (root_path); they read the same local_data_drive.dat and Sms_Gateway.dat.
for p in 001_SOLTERELConversion/src 006_SOLTERELEmailQueue/src SmsQueue; do cp "$root/$p/bin/Release/"SOLTEREL_*.exe* .; done
# Mono runs a .exe that Process.Start is given, but takes the folder of root_path & name (".../Release\X.exe") to be the
# one above, where it doesn't find the program's assemblies: MONO_PATH names this folder to the programs 002 starts.
export MONO_PATH="$PWD"
MONO_IOMAP=all xvfb-run -a mono SOLTEREL.exe
