#!/usr/bin/env bash
# Builds the program and its tests, starts the stand-ins of stubs/, and runs the tests under Mono
# in Xvfb, with a fresh HOME (settings, documents) for the run.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
HOME=$(mktemp -d)
export HOME MONO_IOMAP=all PATH="$PWD/stubs:$PATH"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" tests/bin/Debug/net48/RecetasTests.dll -parallel none
