#!/usr/bin/env bash
# Builds and starts the program from its build folder, where it keeps its pupil lists (.mdb) and
# its Texts folder; under Xvfb when there is no display.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/Reading.vbproj
cd src/bin/Debug/net48
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono Reading.exe; else exec xvfb-run -a mono Reading.exe; fi
