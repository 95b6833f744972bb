#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins of stubs/ (printer, mail server), and runs
# the tests under Mono in Xvfb, with a fresh HOME (settings, documents, trusted certificate).
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME=$(mktemp -d)
export HOME MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
bash stubs/impresora.sh
/usr/bin/python3 stubs/correo.py &
trap 'kill $!' EXIT
for i in $(seq 100); do (: > /dev/tcp/127.0.0.1/587) 2>/dev/null && break; sleep 0.2; done
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/RecetasTests.dll -parallel none
