#!/usr/bin/env bash
# Installs what building and running need (Mono, Xvfb) when missing, then builds the solution.
set -euo pipefail
cd "$(dirname "$0")/.."
missing=()
command -v mono >/dev/null || missing+=(mono-complete)
command -v xvfb-run >/dev/null || missing+=(xvfb)
command -v xauth >/dev/null || missing+=(xauth)
if [ ${#missing[@]} -gt 0 ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq "${missing[@]}" >/dev/null
fi
dotnet build PridanorCycleCount.slnx -c Release -nologo -v q -clp:ErrorsOnly
