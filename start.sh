#!/usr/bin/env bash
# Builds STS, starts the SQL Server stand-in on 127.0.0.1:1433 and runs the program under Mono
# (in xvfb-run when there is no display); the stand-in stops when the program ends.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build STS.slnx -nologo -v q -clp:ErrorsOnly
dotnet stubs/SqlServer/bin/Debug/SqlServer.dll --port 1433 --data stubs/SqlServer/data --schema src/Database/SampleTrackingSystem.sql &
server=$!
trap 'kill $server 2>/dev/null' EXIT
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
cd src/bin/Debug
mkdir -p C:
if [ -n "${DISPLAY:-}" ]; then MONO_IOMAP=all mono STS.exe; else MONO_IOMAP=all xvfb-run -a mono STS.exe; fi
