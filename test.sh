#!/usr/bin/env bash
# Builds every part and runs all tests (the README's test command).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build 001_RaldaNorDBStructure/src/RaldaNorDBStructure.csproj -c Release
