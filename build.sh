#!/bin/bash
# Builds everything: the native stand-ins, the solution, and places libkernel32.so beside each exe.
# "./build.sh test" then runs the tests under Xvfb's $DISPLAY.
set -e
root=$(cd "$(dirname "$0")" && pwd)
cd "$root"
mkdir -p stubs/bin
gcc -shared -fPIC -O2 -Wall -o stubs/bin/libkernel32.so stubs/kernel32/kernel32.c
gcc -shared -fPIC -O2 -Wall -o stubs/bin/libserialshim.so stubs/serialshim/serialshim.c -ldl
dotnet build ReaderSetting.slnx -nologo -v q
for exe in ReaderSetting/src/bin/Debug/net48 ReaderSetting/RWSetting/bin/Debug/net48 tests/bin/Debug/net48; do
    [ -d "$exe" ] && cp stubs/bin/libkernel32.so "$exe/"
done
if [ "$1" = test ]; then
    cd tests/bin/Debug/net48
    # The tests' own registry, so that no unit left over elsewhere is listed.
    export MONO_REGISTRY_PATH="$PWD/registry"
    [ -e /dev/snd ] || export ALSA_CONFIG_PATH="$root/stubs/alsa/asound.conf"
    rm -rf "$MONO_REGISTRY_PATH"
    set +e
    LD_PRELOAD="$root/stubs/bin/libserialshim.so" timeout 1200 mono xunit.console.exe ReaderSetting.Tests.dll -noshadow -parallel none | tee xunit.log
    status=${PIPESTATUS[0]}
    sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\2-\3-\4)) passed, $((\2+\3)) failed, \4 skipped"/p' xunit.log | bash
    exit $status
fi
