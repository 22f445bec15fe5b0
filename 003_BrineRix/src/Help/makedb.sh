#!/bin/bash
# Build step: makes the encrypted database OUT from the SQL file with the key the engine's code passes to
# SetPassword, read from the .vb source at build time (the key is written nowhere else).
# Usage: makedb.sh SQL OUT VBFILE TEXT   (the key is the string literal that follows TEXT in VBFILE)
set -e
line=$(grep -m1 -F "$4\"" "$3")
key=${line#*"$4\""}
key=${key%%\"*}
[ -n "$key" ]
rm -f "$2"
{ printf "PRAGMA key='%s';\n" "${key//\'/\'\'}"; cat "$1"; } | sqlcipher -bail "$2" >/dev/null
