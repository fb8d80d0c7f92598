#!/usr/bin/env bash
# Builds the program and its tests, starts the local stand-ins, and runs the tests in-process,
# started like the program with the launcher's demonstration arguments.
set -e
cd "$(dirname "$0")/.."
# The program writes its settings beside itself, so each run starts from a fresh output folder.
rm -rf tests/bin
dotnet build tests/LantaNia.Tests.vbproj -v q -nologo
. stubs/services.sh
cd "$(lower_dir "$PWD/tests/bin")"
mono LantaNia.Tests.exe /NO_LIC DEMONSTRATION
