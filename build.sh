#!/usr/bin/env bash
# Baut alle Teile und führt die Tests aus (unter Mono und Xvfb).
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all
bash build/refs.sh
dotnet build Vistanaut.sln
xvfb-run -a dotnet test tests/Tests.vbproj --no-build --blame-hang-timeout 10m
