#!/bin/sh
# Starts the launcher on the current display ($DISPLAY) in a network namespace of its own that
# holds only loopback, so that its discovery broadcast never leaves the machine, with two
# stand-in loggers (stubs/StandInLogger) on 127.0.0.2 and 127.0.0.3. Needs root for unshare.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
dotnet build -nologo -v q "$top/src/JalriVio.vbproj"
dotnet build -nologo -v q "$top/stubs/StandInLogger/StandInLogger.vbproj"
exec unshare -n sh -c '
ip link set lo up
logger="mono $1/stubs/StandInLogger/bin/Debug/net48/StandInLogger.exe"
$logger Logger-North 00-04-A3-10-00-02 127.0.0.2 127.255.255.255 &
north=$!
$logger Logger-South 00-04-A3-10-00-03 127.0.0.3 127.255.255.255 &
south=$!
sleep 2
mono "$1/src/bin/Debug/net48/JalriVio.exe"
kill $north $south
' sh "$top"
