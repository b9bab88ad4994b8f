#!/usr/bin/env bash
# Builds BelroVio, starts the SQL Server stand-in on 127.0.0.1:1433 (data in ./data) unless it
# runs, points the folder settings that the registry does not hold yet at ./data, and then starts
# the program.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src -nologo -v q -clp:ErrorsOnly
dotnet build stubs/SqlServer -nologo -v q -clp:ErrorsOnly
if ! (exec 3<>/dev/tcp/127.0.0.1/1433) 2>/dev/null; then
  nohup mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe 1433 data > server.log 2>&1 &
  sleep 1
fi
mkdir -p data/kopie data/wyniki data/kolektory
DANE="$PWD/data" LANG=C.UTF-8 csharp -e 'var k = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(@"Software\JK_Biblioteka_3_5"); foreach (var f in new[] { "kopii zapasowych|kopie", "plików wynikowych inwentaryzacji|wyniki", "plików dla kolektorów|kolektory" }) { var p = f.Split((char)124); if (k.GetValue("Ścieżka do folderu " + p[0]) == null) k.SetValue("Ścieżka do folderu " + p[0], System.Environment.GetEnvironmentVariable("DANE") + "/" + p[1]); } k.Close();'
LANG=pl_PL.UTF-8 MONO_IOMAP=all exec mono src/bin/Debug/net48/BelroVio.exe
