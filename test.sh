#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono and Xvfb.
set -euo pipefail
cd "$(dirname "$0")"
source ./services.sh
dotnet build tests/AdministrativoWeb.Tests/AdministrativoWeb.Tests.vbproj -nologo -v q
out=tests/AdministrativoWeb.Tests/bin/Debug/net48
# The runner sits beside the program, whose Application.StartupPath holds relatorios/.
cp -n ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/* "$out"/
runner="$out/xunit.console.exe"
# The tests keep the program's saved settings (Mono's registry, under HOME) apart from the user's.
export HOME_TESTS=$(mktemp -d)
trap 'rm -rf "$HOME_TESTS"' EXIT
set +e
HOME=$HOME_TESTS LANG=pt_BR.UTF-8 MONO_IOMAP=all xvfb-run -a -s "-screen 0 1280x1024x24" \
    mono "$runner" "$out/AdministrativoWeb.Tests.exe" -noappdomain -xml "$HOME_TESTS/results.xml" "$@" < /dev/null
status=$?
set -e
python3 - "$HOME_TESTS/results.xml" <<'PY'
import sys, xml.etree.ElementTree as ET
a = ET.parse(sys.argv[1]).getroot().find("assembly")
print(f"{int(a.get('passed'))} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed, {a.get('skipped')} skipped")
PY
exit $status
