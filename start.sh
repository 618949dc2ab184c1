#!/usr/bin/env bash
# Builds LLOPro and starts it under Mono: on this display, or under Xvfb where there is none.
set -euo pipefail
cd "$(dirname "$0")"
bash setup.sh
dotnet build src -c Release -o build
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  exec mono build/LLOPro.exe
fi
exec xvfb-run -a mono build/LLOPro.exe
