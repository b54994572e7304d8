#!/usr/bin/env bash
# Starts the checker on the current DISPLAY with both stand-ins in place: the display driver's
# file, built with the given product version and put where the program looks (/nv4_disp.dll under
# MONO_IOMAP=all), and Nvidia's drivers page, serving the given latest version for each system.
# Usage: bash start.sh [driver product version] [latest version for winxp_2k_ win9x_ winxp64_ winvista_x86_ winvista_x64_]
set -euo pipefail
cd "$(dirname "$0")"
driver=${1:-6.14.10.9371}
shift || true
[ $# -gt 0 ] || set -- 96.89 96.89 96.89 96.89 96.89
port=8931

dotnet build src -nologo -v q
dotnet build stubs/NvidiaSite -nologo -v q
dotnet build stubs/nv4_disp -nologo -v q -p:InformationalVersion="$driver"
cp stubs/nv4_disp/bin/Debug/net48/nv4_disp.dll /nv4_disp.dll

mono stubs/NvidiaSite/bin/Debug/net48/NvidiaSite.exe $port "$@" &
trap "kill $!" EXIT
http_proxy=http://127.0.0.1:$port MONO_IOMAP=all mono src/bin/Debug/net48/GPUDriverChecker.exe
