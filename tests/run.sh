#!/usr/bin/env bash
# Builds the program and its tests, starts the local stand-ins, and runs the tests in-process,
# started like the program with the launcher's demonstration arguments.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/LantaNia.Tests.vbproj -v q -nologo
. stubs/services.sh
cd "$(lower_dir "$PWD/tests/bin")"
mono LantaNia.Tests.exe /NO_LIC DEMONSTRATION
