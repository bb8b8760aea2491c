#!/bin/sh
# Builds the suite and runs the tests under Xvfb, each run with its own HOME (so the Mono registry
# starts empty), and prints "N passed, N failed".
cd "$(dirname "$0")"
./build.sh || exit 1
home=$(mktemp -d)
# run.sh sets up Mono as for every program of the suite.
HOME="$home" LANG=en_US.UTF-8 xvfb-run -a ./run.sh xunit.console.exe tests.dll -noappdomain -parallel none "$@" | tee "$home/out.txt"
summary=$(grep -E "Total: [0-9]+" "$home/out.txt" | tail -n 1)
total=$(echo "$summary" | sed -E 's/.*Total: ([0-9]+).*/\1/')
failed=$(echo "$summary" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
errors=$(echo "$summary" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
[ -n "$total" ] || { echo "0 passed, 1 failed"; exit 1; }
echo "$((total - failed)) passed, $((failed + errors)) failed"
[ "$failed" -eq 0 ] && [ "$errors" -eq 0 ]
