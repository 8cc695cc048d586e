#!/usr/bin/env bash
# Builds every project of the solution (and the native stand-in in stubs/) and runs all tests under Mono,
# one test project after the other (the programs' tests share the registry and the display).
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build DataAnalysis.sln || exit 1
rc=0
for t in tests/*/*.csproj tests/*/*.vbproj; do
  xvfb-run -a dotnet test "$t" --no-build || rc=1
done
exit $rc
