#!/usr/bin/env bash
# Builds the tests and runs them against the site that start.sh serves; ends with "N passed, N failed".
set -uo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj || exit 1
packages=$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')
mkdir -p .run
mono "$packages/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Tests.dll -noshadow -xml .run/tests.xml
status=$?
count() { grep -o "$1=\"[0-9]*\"" .run/tests.xml 2>/dev/null | head -1 | tr -dc 0-9; }
echo "$(count passed) passed, $(count failed) failed"
exit $status
