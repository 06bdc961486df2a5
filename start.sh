#!/usr/bin/env bash
# Builds if needed, then starts the ArcMap stand-in with the sample map and both plug-ins.
# On a machine without a display: xvfb-run -a ./start.sh
set -e
cd "$(dirname "$0")"
dotnet build All.sln -nologo -v q -clp:ErrorsOnly
export MONO_IOMAP=all
exec mono stubs/ArcMap/bin/Debug/net48/ArcMapHost.exe "${1:-examples/sample_map.xml}" \
  001_ElvaRen/src/bin/Debug/net48/ElvaRen.dll 002_SYBELIA/src/bin/Debug/net48/SYBELIA.dll
