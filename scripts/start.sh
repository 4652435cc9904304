#!/usr/bin/env bash
# Starts the program with what it needs: MariaDB, the stand-in time-sheet server on the port of
# src/App.config with stubs/TimesheetServer/timesheets.json, then TorraRa.exe under Mono.
# Arguments go to the program: scripts/start.sh AZWochenplan opens the weekly plans instead.
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/mariadb.sh
dotnet build src/TorraRa.vbproj > /dev/null
dotnet build stubs/TimesheetServer/TimesheetServer.vbproj > /dev/null
port=$(grep -oE 'VIP_base_url" value="http://127.0.0.1:[0-9]+' src/App.config | grep -oE '[0-9]+$')
if ! (echo > /dev/tcp/127.0.0.1/"$port") 2> /dev/null; then
  mono stubs/TimesheetServer/bin/Debug/net48/TimesheetServer.exe "$port" stubs/TimesheetServer/timesheets.json &
  sleep 1
fi
MONO_IOMAP=all exec mono src/bin/Debug/net48/TorraRa.exe "$@"
