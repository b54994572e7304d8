#!/usr/bin/env bash
# Starts the checker on the current DISPLAY with the display driver's stand-in, built with the
# given product version and put where the program looks (/nv4_disp.dll under MONO_IOMAP=all).
# Usage: bash start.sh [driver product version]
set -euo pipefail
cd "$(dirname "$0")"
driver=${1:-6.14.10.9371}

dotnet build src -nologo -v q
dotnet build stubs/nv4_disp -nologo -v q -p:InformationalVersion="$driver"
cp stubs/nv4_disp/bin/Debug/net48/nv4_disp.dll /nv4_disp.dll

MONO_IOMAP=all mono src/bin/Debug/net48/GPUDriverChecker.exe
