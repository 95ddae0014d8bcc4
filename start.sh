#!/usr/bin/env bash
# Starts SupplyOffice_IS: MariaDB and its two databases, the Excel templates in the folders
# where the program opens them, Xvfb on :99 if DISPLAY is unset and :99 is not running, then
# the program under Mono.
set -e
cd "$(dirname "$0")"
bash setup-db.sh
dotnet build src/SupplyOfficeIS.vbproj -nologo -v q
# Mono's MyDocuments is the home folder (it does not read the XDG documents folder).
docs=$HOME
mkdir -p "$docs/DORDEFEN-SupplySystemReports" "$docs/NPC-SupplySystemReports"
if [ -d src/Templates ]; then
    for f in src/Templates/*; do
        case "$f" in
            */IIRUP.xlsx) dest="$docs/NPC-SupplySystemReports" ;;
            *) dest="$docs/DORDEFEN-SupplySystemReports" ;;
        esac
        [ -e "$dest/$(basename "$f")" ] || cp "$f" "$dest/"
    done
fi
# Mono's file dialog opens in ~/Desktop and stops on an error message where it is missing.
mkdir -p "$HOME/Desktop"
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:99
    pgrep -f "Xvfb :99" >/dev/null || (Xvfb :99 -screen 0 1366x768x24 >/dev/null 2>&1 &)
    sleep 1
fi
# The program opens "Resources\Software Documentation Supply Office.pdf" relative to the
# working folder, so it runs from src/.
cd src
MONO_IOMAP=all exec mono bin/Debug/net48/SupplyOffice_IS.exe
