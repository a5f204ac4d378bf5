#!/usr/bin/env bash
# Starts the stand-ins (stubs/servers.sh), builds WWIP and runs it under Mono. Where no settings are
# saved yet, the sample settings and upload file from stubs/ are put beside the program first.
set -e
cd "$(dirname "$0")/.."
bash stubs/servers.sh
dotnet build src/WWIP.vbproj -nologo -v q
cd src/bin/Debug/net48
[ -f WWIPConfig.xml ] || cp ../../../../stubs/WWIPConfig.xml ../../../../stubs/wwip.htm .
exec mono WWIP.exe
