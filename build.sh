#!/usr/bin/env bash
# Builds every project that compiles, in dependency order, with the .NET SDK (net48 targets, run on Mono).
set -euo pipefail
cd "$(dirname "$0")"
for project in \
    001_eBioServerLibrary/src/eBioServerLibrary.vbproj \
    002_eTimeTrackWebService/src/eTimeTrackWebService.vbproj \
    006_ASP/src/App.vbproj \
    tests/Tests.vbproj; do
    dotnet build "$project" -nologo -v q -clp:ErrorsOnly
done
