#!/usr/bin/env bash
# Builds every part, starts the stand-ins the tests need (Xvfb, SQL Server, licence server),
# runs every test project under Mono, and ends with the line "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
ROOT=$PWD
RUN=$ROOT/run
export MONO_IOMAP=all SQL_PORT=${SQL_PORT:-14330} LICENCE_PORT=${LICENCE_PORT:-18080}
SQL_PORT_001=${SQL_PORT_001:-14340}
rm -rf "$RUN"; mkdir -p "$RUN/sql" "$RUN/sql001" "$RUN/home"

PROJECTS=(
  stubs/SqlServer/SqlServer.csproj
  stubs/LicenceServer/LicenceServer.csproj
  001_XBRLDatabseUpdate/src/XBRLDatabseUpdate.vbproj
  002_PrideTor/src/PrideTor.csproj
  003_BridaZoChromeHost/src/BridaZo.Chrome.Host.csproj
  004_XBRL/src/XBRL.vbproj
  001_XBRLDatabseUpdate/Tests/XBRLDatabseUpdate.Tests.vbproj
  002_PrideTor/Tests/PrideTor.Tests.csproj
  003_BridaZoChromeHost/Tests/BridaZo.Chrome.Host.Tests.csproj
  004_XBRL/Tests/XBRL.Tests.vbproj
)
for p in "${PROJECTS[@]}"; do
  echo "== build $p"
  dotnet build "$p" -c Release -nologo -v q -clp:ErrorsOnly || { echo "build failed: $p"; echo "0 passed, 1 failed"; exit 1; }
done

cleanup() { kill $(jobs -p) 2>/dev/null; wait 2>/dev/null; }
trap cleanup EXIT
export DISPLAY=:99
Xvfb :99 -screen 0 1280x1024x24 >"$RUN/xvfb.log" 2>&1 &
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port "$SQL_PORT" --data "$RUN/sql" >"$RUN/sqlserver.log" 2>&1 &
# 001's tests drop and restore their database: they get a server of their own
dotnet stubs/SqlServer/bin/Release/net10.0/SqlServer.dll --port "$SQL_PORT_001" --data "$RUN/sql001" >"$RUN/sqlserver001.log" 2>&1 &
dotnet stubs/LicenceServer/bin/Release/net10.0/LicenceServer.dll --port "$LICENCE_PORT" >"$RUN/licence.log" 2>&1 &
for port in "$SQL_PORT" "$SQL_PORT_001" "$LICENCE_PORT"; do
  for i in $(seq 100); do (exec 3<>/dev/tcp/127.0.0.1/$port) 2>/dev/null && break; sleep 0.2; done
done

NUNIT=$(ls ~/.nuget/packages/nunit.consolerunner/3.16.3/tools/nunit3-console.exe)
passed=0; failed=0
TESTS=(
  001_XBRLDatabseUpdate/Tests/bin/Release/net48/XBRLDatabseUpdate.Tests.dll
  002_PrideTor/Tests/bin/Release/net48/PrideTor.Tests.dll
  003_BridaZoChromeHost/Tests/bin/Release/net48/BridaZo.Chrome.Host.Tests.dll
  004_XBRL/Tests/bin/Release/net48/XBRL.Tests.dll
)
for dll in "${TESTS[@]}"; do
  echo "== test $dll"
  port=$SQL_PORT; case $dll in 001_*) port=$SQL_PORT_001;; esac
  for try in 1 2; do  # a run that ends without its summary (the runner itself died) is run once more
    # a home of their own: Mono's file dialog hangs on a last folder, remembered in ~/.mono, that is gone
    out=$(cd "$(dirname "$dll")" && HOME=$RUN/home SQL_PORT=$port timeout 1200 mono "$NUNIT" "$(basename "$dll")" --noresult --labels=Before --timeout=300000 2>&1)
    echo "$out" | grep -q 'Test Count:' && break
  done
  echo "$out" > "$RUN/$(basename "$dll" .dll).log"
  echo "$out" | sed -n '/Errors, Failures and Warnings/,/^Run Settings/p;/Test Count:/p'
  line=$(echo "$out" | grep -E 'Test Count: [0-9]+, Passed: [0-9]+, Failed: [0-9]+' | tail -1)
  if [ -z "$line" ]; then echo "$out" | tail -n 20; failed=$((failed+1)); continue; fi
  p=$(echo "$line" | sed -E 's/.*Passed: ([0-9]+).*/\1/'); f=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
  passed=$((passed+p)); failed=$((failed+f))
done
# each failed test again with its first line of message, from the logs saved above, where the end of the output shows them
(cd "$RUN" && grep -A1 -E '^[0-9]+\) ' *.Tests.log | grep -v '^--$')
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ]
