#!/usr/bin/env bash
# Builds every project of the solution (and the native stand-ins in stubs/) and runs all tests under Mono.
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
xvfb-run -a dotnet test DataAnalysis.sln
