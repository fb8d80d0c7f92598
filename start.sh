#!/usr/bin/env bash
# Starts LantaNia the way its launcher starts a demonstration install, with the local stand-ins it needs.
set -e
cd "$(dirname "$0")"
dotnet build src/LantaNia.vbproj -v q -nologo
. stubs/services.sh
cd "$(lower_dir "$PWD/src/bin")"
exec mono LantaNia.exe /NO_LIC DEMONSTRATION
