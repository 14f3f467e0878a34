#!/usr/bin/env bash
# Builds the program and its tests, then runs the tests under Xvfb with a scratch HOME (Mono keeps
# HKEY_CURRENT_USER there) and a scratch machine registry, so each run starts its own evaluation.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/SyreTec.Tests.vbproj -nologo -v q
scratch=$(mktemp -d)
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
LANG=en_US.UTF-8 MONO_IOMAP=all HOME="$scratch" MONO_REGISTRY_PATH="$scratch/registry" \
  xvfb-run -a mono "$runner" tests/bin/Debug/net48/SyreTec.Tests.dll -noappdomain "$@"
