#!/usr/bin/env bash
# Builds every project of the solution (net48 reference assemblies; runs under Mono).
set -euo pipefail
cd "$(dirname "$0")"
dotnet build SolneZa.sln -nologo -v:q -clp:ErrorsOnly "$@"
