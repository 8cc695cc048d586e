#!/usr/bin/env bash
# Starts one of the programs under Mono: ./run.sh calbeRa | vsConfig
# The programs read and write the fixed tree C:\Power to Win 9.0\...; with MONO_IOMAP=all that is the
# folder run/C:/Power to Win 9.0/ here, made first, with the shipped data files copied in.
set -e
cd "$(dirname "$0")"
prog=${1:?usage: ./run.sh calbeRa|vsConfig}
case $prog in
  calbeRa) exe=002_calbeRa/src/bin/Debug/net48/calbeRa.exe ;;
  vsConfig) exe=003_vsConfig/src/bin/Debug/net48/vsConfig.exe ;;
  *) echo "usage: ./run.sh calbeRa|vsConfig" >&2; exit 2 ;;
esac
[ -f "$exe" ] || dotnet build DataAnalysis.sln -v q
top="run/C:/Power to Win 9.0"
for d in Data Setup Track Reports Sample Maps Libs Math License; do mkdir -p "$top/$d"; done
if [ -d data ]; then cp -rn data/. "$top/"; fi
cd run
export MONO_IOMAP=all
if [ -n "$DISPLAY" ]; then exec mono "../$exe"; else exec xvfb-run -a -s "-screen 0 1280x1024x24" mono "../$exe"; fi
