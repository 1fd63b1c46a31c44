#!/usr/bin/env bash
# Starts the stand-ins (SQL Server, Core service, readers and digital I/O) and the program.
# Device input: append lines to run/devices.in (see README). Everything stops when the program ends.
set -uo pipefail
cd "$(dirname "$0")/.."
bash scripts/setup.sh || exit 1
mkdir -p run
: > run/devices.in
trap 'pkill -P $$ 2>/dev/null' EXIT
mono stubs/SqlServer/bin/Release/net48/SqlServer.exe 1433 run/GalaxyTRACK.db > run/sqlserver.log 2>&1 &
mono stubs/CoreService/bin/Release/net48/CoreService.exe 8730 run/CoreServiceState.xml > run/coreservice.log 2>&1 &
tail -n +1 -f run/devices.in | mono stubs/Devices/bin/Release/net48/Devices.exe > run/devices.log 2>&1 &
sleep 2
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono 002_PridanorCycleCount/src/bin/Release/net48/PridanorCycleCount.exe "$@"
else
  xvfb-run -a -s "-screen 0 1280x1024x24" mono 002_PridanorCycleCount/src/bin/Release/net48/PridanorCycleCount.exe "$@"
fi
