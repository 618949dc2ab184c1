#!/usr/bin/env bash
# Builds LLOPro and starts it under Mono: on this display, or under Xvfb where there is none.
# Help opens in xchm, and the LLO Web Site item goes to the browser through xdg-open.
set -euo pipefail
cd "$(dirname "$0")"
bash setup.sh xchm xdg-utils
dotnet build src -c Release -o build --disable-build-servers
export MONO_IOMAP=all MONO_HELP_VIEWER=xchm
if [ -n "${DISPLAY:-}" ]; then
  exec mono build/LLOPro.exe
fi
exec xvfb-run -a -e /dev/stderr -s "-screen 0 1280x1024x24 -noreset" mono build/LLOPro.exe
