#!/usr/bin/env bash
# Starts RalvoZo (004) under Mono and Xvfb with its data in a folder on this machine, and the SMS gateway stand-in on 127.0.0.1.
# local_data_drive.dat beside the .exe names the data folder (made on first start); Sms_Gateway.dat names the SMS gateway.
# Usage, after `dotnet build Suite.slnx -c Release`: 004_RalvoZo/start.sh [data folder, default /tmp/ralvozo-data/]
set -eu
root="$(cd "$(dirname "$0")/.." && pwd)"
data="${1:-/tmp/ralvozo-data/}"
mkdir -p "$data" /tmp/ralvozo-gateway /tmp/ralvozo-run
cd "$root/004_RalvoZo/src/bin/Release"
echo "$data" > local_data_drive.dat
# The gateway stops when its standard input ends: keep it open while the program runs.
tail -f /dev/null | mono "$root/stubs/SmsGateway/bin/Release/SmsGateway.exe" 8025 /tmp/ralvozo-gateway &
trap 'pkill -P $$ tail' EXIT
echo http://127.0.0.1:8025/ > Sms_Gateway.dat
MONO_IOMAP=all xvfb-run -a env TMPDIR=/tmp/ralvozo-run mono RalvoZo.exe
