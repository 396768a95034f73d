#!/bin/bash
# README test command: builds, starts the stand-ins (own data folder, port 14330) and runs the
# NUnit tests under Mono; ends with an "N passed, N failed" line.
set -e
root="$(cd "$(dirname "$0")/.." && pwd)"
cd "$root"
dotnet build -c Release -nologo -v:q tests/NorvaRix.Tests.vbproj
dotnet build -c Release -nologo -v:q stubs/FBR/FBR.vbproj
dotnet build -c Release -nologo -v:q stubs/SqlServer/SqlServer.vbproj
data="$(mktemp -d)"
export SQL_PORT=14330
source stubs/services.sh "$data/sql"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
runner="$(dotnet msbuild tests/NorvaRix.Tests.vbproj -t:RunnerPath -nologo -v:m | tr -d ' ')"
set +e
(cd "$data" && mono "$runner" "$root/tests/bin/Release/NorvaRix.Tests.dll" --noresult --noheader --inprocess) | tee "$data/out.txt"
rc=${PIPESTATUS[0]}
sed -n 's/.*Test Count: [0-9]*, Passed: \([0-9]*\), Failed: \([0-9]*\).*/\1 passed, \2 failed/p' "$data/out.txt"
exit $rc
