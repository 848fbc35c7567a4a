#!/usr/bin/env bash
# Starts the program with what it needs: PostgreSQL and the SQL Server stand-in (with the database),
# MONO_IOMAP=all and a display.
set -euo pipefail
cd "$(dirname "$0")/.."
source scripts/services.sh
dotnet build src/Zalvavia.vbproj -v q -nologo
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then exec mono src/bin/Debug/Zalvavia.exe; fi
exec xvfb-run -a mono src/bin/Debug/Zalvavia.exe
