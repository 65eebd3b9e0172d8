#!/usr/bin/env bash
# Builds every part (the program, its stubs, the C# part, the tests) and runs all tests.
set -euo pipefail
cd "$(dirname "$0")"
/usr/bin/python3 PelleDex/tests/data/make_hdf.py
dotnet build PelleDex.sln -c Release
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: *//')
runner="$packages/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
MONO_IOMAP=all xvfb-run -a mono "$runner" PelleDex/tests/bin/Release/net48/PelleDex.Tests.dll -parallel none -noshadow
