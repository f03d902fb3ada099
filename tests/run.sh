#!/bin/bash
# Builds the stand-ins, the program and the tests, then runs the tests under Mono (xunit console runner)
# and prints "N passed, N failed". Exits non-zero when a build or a test fails.
set -euo pipefail
cd "$(dirname "$0")/.."
export MONO_IOMAP=all DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
shopt -s nullglob
for p in stubs/*/*.vbproj; do
  dotnet build "$p" -nologo -v:q -clp:ErrorsOnly
done
T=tests/InventoryBiz.Tests
if [ ! -f $T/InventoryBiz.Tests.vbproj ]; then
  echo "0 passed, 0 failed"
  exit 0
fi
dotnet build src/InventoryBiz.vbproj -nologo -v:q -clp:ErrorsOnly
dotnet build $T/InventoryBiz.Tests.vbproj -nologo -v:q -clp:ErrorsOnly
RUNNER=$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48*/xunit.console.exe | head -1)
rc=0
timeout 900 xvfb-run -a mono "$RUNNER" $T/bin/Debug/net48/InventoryBiz.Tests.dll -xml /tmp/ibiz-tests.xml -noshadow || rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as E
a = E.parse('/tmp/ibiz-tests.xml').getroot().find('assembly')
t, f, e = int(a.get('total')), int(a.get('failed')), int(a.get('errors', 0))
print(f"{t - f - int(a.get('skipped'))} passed, {f + e} failed")
PY
exit $rc
