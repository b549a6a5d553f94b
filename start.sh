#!/usr/bin/env bash
# Builds and starts the program under Mono; under Xvfb where there is no screen.
set -euo pipefail
cd "$(dirname "$0")"
source ./services.sh
dotnet build src/AdministrativoWeb.vbproj -nologo -v q
cd src/bin/Debug/net48
export MONO_IOMAP=all LANG=pt_BR.UTF-8
if [ -n "${DISPLAY:-}" ]; then
    exec mono AdministrativoWeb.exe < /dev/null
else
    exec xvfb-run -a -s "-screen 0 1280x1024x24" mono AdministrativoWeb.exe < /dev/null
fi
