#!/usr/bin/env bash
# Builds EPAD Studio, lays out the device folders, and starts it under Mono on $DISPLAY.
# Each line typed on standard input is one barcode for the scanner stand-in.
set -e
cd "$(dirname "$0")"
dev="/Program Files/EPAD_STUDIO"
mkdir -p "$dev" "/My Documents" "/Application Data"
dotnet build src/EPADSTUDIO.vbproj -nologo -v q < /dev/null >&2
[ -f "$dev/DB_Studio.sdf" ] || sqlite3 "$dev/DB_Studio.sdf" < src/DB_Studio.sql
for list in stubs/host/*.txt; do
    [ -f "$dev/$(basename "$list")" ] || cp "$list" "$dev/"
done
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:99
    Xvfb :99 -screen 0 800x600x24 > /dev/null 2>&1 &
    echo "No display: started Xvfb on :99" >&2
    sleep 2
fi
MONO_IOMAP=all exec mono src/bin/Debug/net48/EPADSTUDIO.exe
