#!/bin/bash
# Builds the stand-in driver and every project, then runs every test project under Mono and Xvfb.
# Exits non-zero when any build or test fails.
set -e
cd "$(dirname "$0")"
gcc -shared -fPIC -O2 -o stubs/libLB_API2.so stubs/LB_API2.c -lm
for proj in */src/*.*proj */tests/*.*proj; do
    [ -e "$proj" ] || continue
    dotnet build "$proj"
done
xunit="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
for proj in */tests/*.*proj; do
    [ -e "$proj" ] || continue
    name=$(basename "${proj%.*}")
    MONO_IOMAP=all LD_LIBRARY_PATH="$PWD/stubs" \
        xvfb-run -a -s '-screen 0 1280x1024x24' mono "$xunit" "$(dirname "$proj")/bin/Debug/net48/$name.dll"
done
