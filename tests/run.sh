#!/bin/bash
# Builds the program and its tests, starts the SQL Server stand-in, and runs the tests under Mono and Xvfb.
# Prints the closing line "N passed, N failed"; exits non-zero when the build or a test fails.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/evleto.Tests/evleto.Tests.vbproj -v q -nologo -clp:ErrorsOnly
OUT=tests/evleto.Tests/bin/Debug/net48
cp -u ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net472/* "$OUT"/
args=("$@"); set --
source env.sh
set +e
XML=${EVLETO_TEST_XML:-/tmp/evleto-tests.xml}; export XML
rm -f "$XML"
(cd "$OUT" && xvfb-run -a mono xunit.console.exe evleto.Tests.dll -parallel none -appdomains denied -noshadow -nologo -xml "$XML" "${args[@]}") 
rc=$?
python3 - <<'PY'
import xml.etree.ElementTree as ET
try:
    a = ET.parse(__import__('os').environ['XML']).getroot().find('assembly')
    print(f"{a.get('passed')} passed, {int(a.get('failed')) + int(a.get('errors', 0))} failed")
except Exception as e:
    print("0 passed, 1 failed")
    raise SystemExit(1)
PY
[ $? -eq 0 ] || exit 1
exit $rc
