#!/bin/bash
# Joins a pseudo-terminal linked as a COM port beside IXVERA.exe (the program opens "COMn" from its
# folder) to a device stand-in with socat, unless that stand-in is there already.
#   bash com_bagla.sh <stand-in folder> <COMn> <command> <name> <note>
set -e
BURA="$1"; PORT="$2"; KOMUT="$3"; ADI="$4"; NOT="$5"
CIKIS="$(cd "$BURA/../.." && pwd)/src/bin/Debug"
if [ -e "$BURA/socat.pid" ] && grep -qs "link=$CIKIS/$PORT" "/proc/$(cat "$BURA/socat.pid")/cmdline"; then
  echo "$ADI already on $PORT"; exit 0
fi
mkdir -p "$CIKIS"
nohup socat "PTY,link=$CIKIS/$PORT,raw,echo=0" "EXEC:$KOMUT" >> "$BURA/socat.log" 2>&1 &
echo $! > "$BURA/socat.pid"
for i in $(seq 1 25); do [ -e "$CIKIS/$PORT" ] && { echo "$ADI on $PORT $NOT"; exit 0; }; sleep 0.2; done
echo "$ADI did not start; see $BURA/socat.log" >&2
exit 1
