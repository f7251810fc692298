#!/usr/bin/env bash
# Starts LANVEVIK as on the device, with its stand-ins from stubs/: the coredll device-ID
# stand-in, the central-server replacement on 127.0.0.1, the serial label printer (COM2,
# captured to impresora.txt) and the updater stand-in beside LANVEVIK.exe. The program runs in
# run/ (or $LANVEVIK_RUN), below which its device paths resolve; a missing database is made from
# its script in src/Datos. It opens under the current display, or Xvfb when there is none.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build src/LANVEVIK.vbproj -v q -nologo
dotnet build stubs/server/Servidor.vbproj -v q -nologo
dotnet build stubs/Actualizador/Actualizador.vbproj -v q -nologo
bin="$PWD/src/bin/Debug/net48"
cp stubs/Actualizador/bin/Debug/net48/Actualizador.exe "$bin/"
gcc -shared -fPIC -O2 -o "$bin/libcoredll.so" stubs/coredll/coredll.c
gcc -shared -fPIC -O2 -o "$bin/libptyshim.so" stubs/printer/ptyshim.c -ldl
run="${LANVEVIK_RUN:-$PWD/run}"
mkdir -p "$run/Archivos de programa/Transito" "$run/Archivos de programa/S_Animal" "$run/servidor"
for base in Transito/elladex_transito S_Animal/elladex_pda; do
    [ -f "$run/Archivos de programa/$base.sdf" ] || sqlite3 "$run/Archivos de programa/$base.sdf" < "src/Datos/${base#*/}.sql"
done
[ -f "$run/servidor/dispositivos.txt" ] || cp stubs/server/datos/*.txt "$run/servidor/"
mono stubs/server/bin/Debug/net48/Servidor.exe "$run/servidor" > "$run/servidor.log" 2>&1 &
servidor=$!
cd "$run"
socat -u pty,link=COM2,raw,echo=0,ignoreeof OPEN:impresora.txt,creat,append &
impresora=$!
trap 'kill $servidor $impresora 2>/dev/null' EXIT
sleep 1
export MONO_IOMAP=all LANVEVIK_DEVICE_ID="${LANVEVIK_DEVICE_ID:-00C0FFEE00010002000300A0B0C0D0E0F1}"
if [ -n "${DISPLAY:-}" ]; then
    env LD_PRELOAD="$bin/libptyshim.so" mono "$bin/LANVEVIK.exe"
else
    xvfb-run -a env LD_PRELOAD="$bin/libptyshim.so" mono "$bin/LANVEVIK.exe"
fi
