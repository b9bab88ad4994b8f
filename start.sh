#!/usr/bin/env bash
# Builds BelroVio, starts the SQL Server stand-in on 127.0.0.1:1433 (data in ./data) unless it
# runs, and then starts the program.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src -nologo -v q -clp:ErrorsOnly
dotnet build stubs/SqlServer -nologo -v q -clp:ErrorsOnly
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  nohup mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 data > server.log 2>&1 &
  sleep 1
fi
LANG=pl_PL.UTF-8 MONO_IOMAP=all exec mono src/bin/Debug/net48/BelroVio.exe
