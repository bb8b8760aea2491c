#!/bin/sh
# Starts one program of the suite under Mono: ./run.sh "menu.exe" [arguments]
# Needs an X display (headless: xvfb-run -a ./run.sh "menu.exe").
cd "$(dirname "$0")/bin" || exit 1
mkdir -p /windows/temp
export MONO_IOMAP=all LD_PRELOAD="$PWD/libwinpath.so"
exe="$1"; shift
exec mono "$exe" "$@"
