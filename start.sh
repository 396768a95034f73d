#!/bin/bash
# README start command: builds the program and its stand-ins, starts the stand-ins, then runs the
# program with run/ as its working folder (connections.xml, settings.xml and the printed files).
set -e
root="$(cd "$(dirname "$0")" && pwd)"
cd "$root"
dotnet build -c Release -nologo -v:q src/NorvaRix.vbproj
dotnet build -c Release -nologo -v:q stubs/FBR/FBR.vbproj
dotnet build -c Release -nologo -v:q stubs/SqlServer/SqlServer.vbproj
export PATH="$root/stubs/Calculator:$root/stubs/Explorer:$PATH"
source stubs/services.sh "$root/run/data"
cd "$root/run"
exec mono "$root/src/bin/Release/NorvaRix.exe"
