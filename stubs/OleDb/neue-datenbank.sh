#!/bin/sh
# Makes a fresh database for the client without password: an SQLite file (read through the
# Access engine replacement in this folder) built from the schema shipped with the client.
# usage: neue-datenbank.sh TARGET [SCHEMA]   (the client looks for bin/Einsatzstellenverwaltung.mdb)
set -e
[ -n "$1" ] || { echo "usage: $0 TARGET [SCHEMA]" >&2; exit 2; }
[ ! -e "$1" ] || { echo "$1 exists already" >&2; exit 1; }
sqlite3 "$1" < "${2:-$(dirname "$0")/../../Einsatzstellenverwaltung/src/Schema.sql}"
