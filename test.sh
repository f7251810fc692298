#!/usr/bin/env bash
# Builds LANVEVIK, its stand-ins in stubs/ and the tests on a clean checkout, then runs the
# tests under Xvfb with the device-ID and printer stand-ins loaded.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build stubs/server/Servidor.vbproj -v q -nologo -clp:ErrorsOnly
dotnet build tests/Tests.vbproj -v q -nologo -clp:ErrorsOnly
dotnet build stubs/Actualizador/Actualizador.vbproj -v q -nologo -clp:ErrorsOnly
bin=tests/bin/Debug/net48
cp stubs/Actualizador/bin/Debug/net48/Actualizador.exe "$bin/"
gcc -shared -fPIC -O2 -o "$bin/libcoredll.so" stubs/coredll/coredll.c
gcc -shared -fPIC -O2 -o "$bin/libptyshim.so" stubs/printer/ptyshim.c -ldl
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all LANVEVIK_DEVICE_ID="${LANVEVIK_DEVICE_ID:-00C0FFEE00010002000300A0B0C0D0E0F1}"
xvfb-run -a -s "-screen 0 800x600x24" env LD_PRELOAD="$PWD/$bin/libptyshim.so" mono "$runner" "$bin/Tests.dll" -noshadow -parallel none "$@"
