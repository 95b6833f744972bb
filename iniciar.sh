#!/usr/bin/env bash
# Builds Mis Recetas and starts it under Mono in Xvfb (display $PANTALLA, :99 by default), with
# MONO_IOMAP=all for the program's backslash paths, the stand-ins of stubs/ on PATH and running
# (printer, mail server), and the program's mail server setting pointed at this machine.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src -nologo -v q
sed -i 's#<value>smtp.ionos.com</value>#<value>localhost</value>#' src/bin/Debug/net48/RecetasCulinariasMellavik.exe.config
bash stubs/impresora.sh
if ! (: > /dev/tcp/127.0.0.1/587) 2>/dev/null; then
    /usr/bin/python3 stubs/correo.py &
    for i in $(seq 100); do (: > /dev/tcp/127.0.0.1/587) 2>/dev/null && break; sleep 0.2; done
fi
export DISPLAY="${PANTALLA:-:99}" MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
xdpyinfo >/dev/null 2>&1 || { Xvfb "$DISPLAY" -screen 0 1600x1200x24 & sleep 2; }
exec mono src/bin/Debug/net48/RecetasCulinariasMellavik.exe
