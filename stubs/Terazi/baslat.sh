#!/bin/bash
# Scale stand-in: builds it and, for the program, joins a pseudo-terminal linked as COM7 beside
# IXVERA.exe to it with socat (stubs/Seri/com_bagla.sh). The weight it answers is set in
# stubs/Terazi/agirlik.txt (kg).
set -e
BURA="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$BURA/Terazi.vbproj" -nologo -v q > /dev/null
[ "${1:-program}" = program ] || exit 0
exec bash "$BURA/../Seri/com_bagla.sh" "$BURA" COM7 "mono $BURA/bin/Debug/Terazi.exe $BURA/agirlik.txt" "scale stand-in" "(weight: $BURA/agirlik.txt)"
