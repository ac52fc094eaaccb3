#!/usr/bin/env bash
# Builds and starts the program from its output folder (where dbS.mdb lies), with stubs/ on PATH.
set -e
cd "$(dirname "$0")"
./printer.sh
dotnet build src/Zalvobex.vbproj
cd src/bin/Debug/net48
PATH="$PWD/../../../../stubs:$PATH" MONO_IOMAP=all exec mono Zalvobex.exe
