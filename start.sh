#!/usr/bin/env bash
# Builds and starts the stand-in ChubCay service and Freeport VM; the service stops when the program ends.
set -u
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build src/Freeport2.vbproj -nologo -v q && dotnet build stubs/ChubCay/ChubCayStub.vbproj -nologo -v q || exit 1
mono stubs/ChubCay/bin/ChubCayHost.exe & service=$!
for _ in $(seq 100); do (echo > /dev/tcp/127.0.0.1/8087) 2>/dev/null && break; sleep 0.2; done
mono src/bin/Debug/net48/Freeport2.exe
kill $service
