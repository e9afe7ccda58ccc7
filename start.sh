#!/usr/bin/env bash
# Starts SMSSending with its stand-ins: the phone on the pseudo-terminal .run/modem (type that
# path as the Comm Port), logging what it takes to .run/modem.log, and the activation server,
# reached through http_proxy. It builds first if nothing is built yet.
set -e
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/SMSSending.exe
devices=stubs/Devices/bin/Debug/net48/Devices.exe
[ -f $exe ] || dotnet build src/SMSSending.vbproj
[ -f $devices ] || dotnet build stubs/Devices/Devices.vbproj
mkdir -p .run
bash stubs/mono-config.sh .run/mono.config
export MONO_CONFIG=$PWD/.run/mono.config
socat pty,link=$PWD/.run/modem,raw,echo=0 EXEC:"mono $PWD/$devices modem $PWD/.run/modem.log $PWD/stubs/sim.txt" &
mono $devices activation 8089 &
trap 'kill $(jobs -p)' EXIT
http_proxy=http://127.0.0.1:8089 mono $exe
