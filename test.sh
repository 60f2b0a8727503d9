#!/usr/bin/env bash
# Installs what is missing, starts MariaDB, builds and runs every test; ends with "N passed, N failed".
set -e
cd "$(dirname "$0")"
export DB_NAME="${DB_NAME:-compublic_test}"
source db/setup.sh
load_db "$DB_NAME"
dotnet build tests/Tests.vbproj -c Release -nologo -v q -clp:ErrorsOnly
RUNNER="$(ls -d ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48)/xunit.console.exe"
rm -f tests/bin/results.xml
# Mono's file dialogs open in the folder remembered from an earlier run; one since deleted stops them with a message.
rm -f ~/.mono/mwf_config
set +e
# One test at a time: Windows Forms under Mono draws through a library that is not thread-safe.
timeout 900 xvfb-run -a mono "$RUNNER" tests/bin/Release/ComPublic.Tests.dll -noshadow -noappdomain -parallel none -xml tests/bin/results.xml
code=$?
set -e
python3 - <<'PY' || exit 1
import os, xml.etree.ElementTree as ET
if not os.path.exists('tests/bin/results.xml'):
    print('0 passed, 1 failed'); raise SystemExit(1)
a = ET.parse('tests/bin/results.xml').getroot().find('assembly')
passed, failed = int(a.get('passed')), int(a.get('failed')) + int(a.get('errors', 0))
print(f"{passed} passed, {failed} failed")
raise SystemExit(1 if failed or passed == 0 else 0)
PY
exit $code
