#!/usr/bin/env bash
# Starts the CouchDB replacement with the sample data, then FENRIRIO (under Xvfb when no display is set).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
dotnet build -nologo -v q 002_FENRIRIO/src/FENRIRIO.vbproj
bash 002_FENRIRIO/couchdb/couchdb.sh start
bash 002_FENRIRIO/couchdb/couchdb.sh load 002_FENRIRIO/couchdb/sample-data.json
trap 'bash 002_FENRIRIO/couchdb/couchdb.sh stop' EXIT
if [ -n "${DISPLAY:-}" ]; then mono 002_FENRIRIO/src/bin/Debug/net48/FENRIRIO.exe
else xvfb-run -a -s "-screen 0 1400x900x24" mono 002_FENRIRIO/src/bin/Debug/net48/FENRIRIO.exe; fi
