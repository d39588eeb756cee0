#!/bin/sh
# Rebuilds the empty database src/Resources/Enroll.mdb (an SQLite file) from Enroll.sql.
set -e
here=$(cd "$(dirname "$0")" && pwd)
out="$here/../Resources/Enroll.mdb"
mkdir -p "$here/../Resources"
rm -f "$out"
sqlite3 "$out" < "$here/Enroll.sql"
sqlite3 "$out" "VACUUM;"
