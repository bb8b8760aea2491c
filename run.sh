#!/bin/sh
# Starts one program of the suite under Mono: ./run.sh "menu.exe" [arguments]
# Needs an X display (headless: xvfb-run -a ./run.sh "menu.exe").
cd "$(dirname "$0")/bin" || exit 1
mkdir -p /windows/temp && { [ -e /Windows ] || ln -s /windows /Windows; } && { [ -e /windows/Temp ] || ln -s temp /windows/Temp; }
export MONO_IOMAP=all LD_PRELOAD="$PWD/libwinpath.so" FONTCONFIG_FILE="$PWD/../stubs/fonts.conf"
exe="$1"; shift
exec mono "$exe" "$@"
