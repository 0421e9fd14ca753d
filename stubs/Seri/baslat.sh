#!/bin/bash
# Serial stand-in: builds the modem-line library (modem_hatlari.so, which stubs/baslat.sh puts in
# LD_PRELOAD for mono so that SerialPort.Open works on a pseudo-terminal) and the fiscal register
# stand-in; for the program it joins a pseudo-terminal linked as COM1 beside IXVERA.exe (the
# program opens "COM1" from its folder) to the register stand-in with socat.
# Register log: stubs/Seri/kasa.log, department totals: stubs/Seri/kasa_toplamlari.txt
set -e
BURA="$(cd "$(dirname "$0")" && pwd)"
gcc -shared -fPIC -O2 -o "$BURA/modem_hatlari.so" "$BURA/modem_hatlari.c" -ldl
dotnet build "$BURA/Kasa.vbproj" -nologo -v q > /dev/null
[ "${1:-program}" = program ] || exit 0
exec bash "$BURA/com_bagla.sh" "$BURA" COM1 "mono $BURA/bin/Debug/Kasa.exe $BURA" "register stand-in" "(totals: $BURA/kasa_toplamlari.txt)"
