#!/usr/bin/env bash
# Builds everything and runs all tests (SelmeVex, then FENRIRIO against the CouchDB replacement under Xvfb).
set -uo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build -nologo -v q 001_SelmeVex/tests/SelmeVex.Tests.csproj || exit 1
dotnet build -nologo -v q 002_FENRIRIO/tests/FENRIRIO.Tests.vbproj || exit 1
runner=$(ls ~/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe)
bash 002_FENRIRIO/couchdb/couchdb.sh start || exit 1
trap 'bash 002_FENRIRIO/couchdb/couchdb.sh stop' EXIT
status=0
: > .test-summary
for dll in 001_SelmeVex/tests/bin/Debug/net48/SelmeVex.Tests.dll 002_FENRIRIO/tests/bin/Debug/net48/FENRIRIO.Tests.dll; do
  xvfb-run -a -s "-screen 0 1400x900x24" mono "$runner" "$dll" -parallel none -noshadow | tee -a .test-summary || status=1
done
total=$(grep -oE 'Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+, Skipped: [0-9]+' .test-summary | awk -F'[:,] *' '{t+=$2; e+=$4; f+=$6; s+=$8} END {print t-e-f-s, e+f, s}')
rm -f .test-summary
read -r passed failed skipped <<<"${total:-0 1 0}"
echo "$passed passed, $failed failed, $skipped skipped"
[ "$failed" = 0 ] && [ "$passed" -gt 0 ] || status=1
exit $status
