#!/usr/bin/env bash
# Local database for FENRIRIO: pouchdb-server (CouchDB HTTP API) in memory.
# Usage: couchdb.sh start | stop | load FILE   (FILE = {"<database>": [docs...], ...})
set -e
here="$(cd "$(dirname "$0")" && pwd)"
dir="${COUCHDB_DIR:-/tmp/fenririo-couchdb}"
port="${COUCHDB_PORT:-5984}"
url="http://127.0.0.1:$port"
auth='<couchdb-user>:<couchdb-password>'  # the credentials of the program's Basic-auth header
post() { curl -sf -u "$auth" -H 'Content-Type: application/json' "$url/$1" --data-binary "$2" >/dev/null; }

case "$1" in
start)
  [ -x "$dir/node_modules/.bin/pouchdb-server" ] ||
    npm install --prefix "$dir" --no-audit --no-fund pouchdb-server@4.2.0 >"$dir.npm.log" 2>&1
  rm -rf "$dir/run" && mkdir -p "$dir/run" && cd "$dir/run"
  nohup "$dir/node_modules/.bin/pouchdb-server" --in-memory --host 127.0.0.1 --port "$port" >server.log 2>&1 &
  echo $! >"$dir/pid"
  for i in $(seq 60); do curl -s "$url/" >/dev/null && break; sleep 1; done
  curl -sf -X PUT "$url/_config/admins/%3Ccouchdb-user%3E" --data-binary '"<couchdb-password>"' >/dev/null
  for db in inkzone-targetsets inkzone-ctp-export fenririo-exports; do
    curl -sf -u "$auth" -X PUT "$url/$db" >/dev/null
    post "$db" "@$here/$db.json"
  done
  echo "pouchdb-server on $url (pid $(cat "$dir/pid"))" ;;
load)
  node -e 'const d = JSON.parse(require("fs").readFileSync(process.argv[1]));
    for (const db in d) console.log(db + "\t" + JSON.stringify({docs: d[db]}))' "$2" |
    while IFS=$'\t' read -r db docs; do printf '%s' "$docs" | post "$db/_bulk_docs" @-; done ;;
stop)
  kill "$(cat "$dir/pid")" && rm -f "$dir/pid" ;;
*)
  echo "usage: $0 start|stop|load FILE" >&2; exit 2 ;;
esac
