#!/usr/bin/env bash
# Builds BelroVio, its stand-ins and tests, starts the SQL Server stand-in on a free loopback port
# with a fresh data folder, and runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/BelroVio.Tests -nologo -v q -clp:ErrorsOnly
out=tests/BelroVio.Tests/bin/Debug/net48
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* "$out/"
work=$(mktemp -d)
port=$(python3 -c 'import socket; s = socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')
mono stubs/SqlServer/bin/Debug/net48/SqlServer.exe "$port" "$work/data" > "$work/server.log" 2>&1 &
server=$!
trap 'kill $server 2>/dev/null; rm -rf "$work"' EXIT
sleep 1
HOME="$work" SQL_PORT="$port" LANG=pl_PL.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1400x900x24" \
  mono "$out/xunit.console.exe" "$out/BelroVio.Tests.dll" -noshadow -xml "$work/wyniki.xml" "$@" && rc=0 || rc=$?
python3 - "$work/wyniki.xml" <<'PY' || true
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find('assembly')
print(f"{a.get('passed')} passed, {a.get('failed')} failed, {a.get('skipped')} skipped")
PY
exit $rc
