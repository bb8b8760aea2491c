#!/bin/sh
# Builds the whole suite into bin/: the native stand-ins from stubs/*.c, then every part, the tests
# and the registration page stand-in.
set -e
cd "$(dirname "$0")"
mkdir -p bin
for c in stubs/*.c; do gcc -shared -fPIC -O2 -o "bin/lib$(basename "$c" .c).so" "$c" -ldl; done
dotnet build tests/tests.vbproj -nologo -v quiet
dotnet build stubs/registration/registration.vbproj -nologo -v quiet
