#!/usr/bin/env bash
# Builds everything, starts the SQL Server stand-in on a fresh catalog, runs the tests under
# Mono and Xvfb, and stops the stand-in.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build STS.slnx -nologo -v q -clp:ErrorsOnly
data=$(mktemp -d)
dotnet stubs/SqlServer/bin/Debug/SqlServer.dll --port 1433 --data "$data" --schema src/Database/SampleTrackingSystem.sql &
server=$!
trap 'kill $server 2>/dev/null; rm -rf "$data"' EXIT
for i in $(seq 50); do (echo > /dev/tcp/127.0.0.1/1433) 2>/dev/null && break; sleep 0.2; done
cd tests/bin/Debug
rm -rf C: Log_*.txt && mkdir -p C:
MONO_IOMAP=all xvfb-run -a mono --debug STS.Tests.exe "$@"
