#!/usr/bin/env bash
# Starts ZALRINIX One: builds it if needed, makes the data folder with the four databases from
# db/ where they are missing, and runs the program there with Mono (under Xvfb without a display).
set -euo pipefail
ROOT="$(cd "$(dirname "$0")" && pwd)"
EXE="$ROOT/src/bin/Debug/ZALRINIXOne.exe"
if [ ! -f "$EXE" ] || [ -n "$(find "$ROOT/src" "$ROOT/stubs" -newer "$EXE" -type f \( -name '*.vb' -o -name '*.resx' -o -name '*.vbproj' -o -name '*.config' \) -not -path '*/obj/*' | head -1)" ]; then
    dotnet build "$ROOT/src/ZALRINIXOne.vbproj" -nologo -v q -clp:ErrorsOnly
fi
DATA="${ZALRINIX_DATA:-$ROOT/data}"
mkdir -p "$DATA"
cd "$DATA"
# The program names its files C:\TYRDB\...; on Linux these are plain names in the working folder.
mkdir -p 'C:\TYRDB'
for entry in zalrinix.db:admin zalrinixPractice.db:practice zalrinixSample.db:sample zalrinixReins.db:reins; do
    file="C:\\TYRDB\\${entry%%:*}"
    user="${entry##*:}"
    if [ ! -f "$file" ]; then
        sqlite3 "$file" < "$ROOT/db/schema.sql"
        sqlite3 "$file" < "$ROOT/db/seed.sql"
        sqlite3 "$file" "UPDATE users_Table SET userID = '$user' WHERE ID = 1;"
    fi
done
if [ -z "${DISPLAY:-}" ]; then
    exec xvfb-run -a mono "$EXE" "$@"
fi
exec mono "$EXE" "$@"
