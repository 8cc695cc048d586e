#!/usr/bin/env bash
# Builds every project of the solution (and the native stand-in in stubs/) and runs all tests under Mono,
# one test project after the other (the programs' tests share the registry and the display).
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build DataAnalysis.sln || exit 1
# One X server for all test projects: a new server per project could start while the last one was going away.
# -noreset keeps it from resetting when its last client leaves; a test program that connected during a reset was refused.
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" bash -c 'rc=0
for t in tests/*/*.csproj tests/*/*.vbproj; do
  dotnet test "$t" --no-build || rc=1
done
exit $rc'
