#!/usr/bin/env bash
# Builds everything, starts the back-end stand-in on 127.0.0.1:9300 and the program pointed at it.
# Needs a display (under no desktop: xvfb-run -a ./start.sh).
set -e
cd "$(dirname "$0")"
dotnet build JallaVan.sln
export MONO_IOMAP=all
mono stubs/Backend/bin/Debug/net48/Backend.exe 9300 &
trap 'kill $!' EXIT
cd JallaVan/src/bin/Debug/net48
sed -i 's|key="ServerAddress" value="[^"]*"|key="ServerAddress" value="http://127.0.0.1:9300"|' JallaVan.exe.config
mono JallaVan.exe
