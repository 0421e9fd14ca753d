#!/bin/bash
# Starts what the program and its tests need on this machine, with the stand-ins of stubs/.
#   bash stubs/baslat.sh test      builds, starts the stand-ins and runs the tests
#   bash stubs/baslat.sh program   builds, starts the stand-ins and the program
set -u
kok="$(cd "$(dirname "$0")/.." && pwd)"
cd "$kok"
export MONO_IOMAP=all
export PATH="$kok/stubs/Programlar:$PATH"
export NTLM_USER_FILE="$kok/stubs/SqlServer/ntlm_kullanici"

# X display: Xvfb where none is given
if [ -z "${DISPLAY:-}" ]; then
  export DISPLAY=:57
  if ! kill -0 "$(cat /tmp/.X57-lock 2>/dev/null)" 2>/dev/null; then
    rm -f /tmp/.X57-lock /tmp/.X11-unix/X57
    # two screens joined (Xinerama), so that the customer screen (musteriekrani) opens on the second
    Xvfb :57 +xinerama -screen 0 1366x768x24 -screen 1 1366x768x24 >/tmp/ixvera-xvfb.log 2>&1 &
    for i in $(seq 50); do [ -e /tmp/.X11-unix/X57 ] && break; sleep 0.2; done
    # a window manager, so that the forms that maximize themselves (main window, POS) fill the screen
    openbox >/tmp/ixvera-openbox.log 2>&1 &
  fi
fi

# the stand-ins each part brings along
for s in "$kok"/stubs/*/baslat.sh; do
  [ -e "$s" ] && { bash "$s" "${1:-program}" || { echo "stand-in failed: $s"; exit 1; }; }
done

# SerialPort.Open on the pseudo-terminals of the register and the scale (stubs/Seri)
export LD_PRELOAD="$kok/stubs/Seri/modem_hatlari.so"

dotnet build "$kok/src/IXVERA.vbproj" -nologo -v q || exit 1
cikis="$kok/src/bin/Debug"

case "${1:-program}" in
  test)
    dotnet build "$kok/tests/IXVERA.Tests.vbproj" -nologo -v q || exit 1
    # each test class in a test host of its own: the forms, their default instances and the
    # dialogs one class leaves behind cannot reach the next (a test left waiting on a dialog ends
    # its class after 15 minutes instead of holding CI)
    rc=0; gecen=0; kalan=0; durdurulan=""; sonuc=$(mktemp)
    for sinif in $(grep -ho "^Public Class [A-Za-z]*Tests$" "$kok"/tests/*.vb | awk '{print $3}'); do
      timeout 900 dotnet test "$kok/tests/IXVERA.Tests.vbproj" --no-build --filter "FullyQualifiedName~IXVERA.Tests.$sinif." 2>&1 | tee "$sonuc"
      durum=${PIPESTATUS[0]}
      [ "$durum" = 0 ] || rc=1
      g=$(grep -oE 'Passed: +[0-9]+' "$sonuc" | tail -1 | grep -oE '[0-9]+'); k=$(grep -oE 'Failed: +[0-9]+' "$sonuc" | tail -1 | grep -oE '[0-9]+')
      gecen=$((gecen + ${g:-0})); kalan=$((kalan + ${k:-0}))
      # a host stopped by the timeout prints no count: its class counts as one failed
      [ "$durum" = 124 ] && { kalan=$((kalan + 1)); durdurulan="$durdurulan $sinif"; }
    done
    echo "$gecen passed, $kalan failed${durdurulan:+ (stopped after 15 minutes:$durdurulan)}"
    exit $rc
    ;;
  program)
    ln -sf "$kok/stubs/Programlar/GNC.exe" "$cikis/GNC.exe"
    # the till's system language, as on the Turkish Windows it is made for: the kitchen printing of
    # giris' timer runs on a worker thread, which names its files after the date in this culture
    export LANG=tr_TR.UTF-8
    cd "$cikis" && exec mono IXVERA.exe
    ;;
esac
