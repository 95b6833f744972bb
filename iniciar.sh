#!/usr/bin/env bash
# Builds Mis Recetas and starts it under Mono in Xvfb (display $PANTALLA, :99 by default), with
# MONO_IOMAP=all for the program's backslash paths and the stand-ins of stubs/ on PATH.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src -nologo -v q
export DISPLAY="${PANTALLA:-:99}" MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
xdpyinfo >/dev/null 2>&1 || { Xvfb "$DISPLAY" -screen 0 1280x1024x24 & sleep 2; }
exec mono src/bin/Debug/net48/RecetasCulinariasMellavik.exe
