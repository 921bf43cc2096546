#!/bin/sh
# `./run.sh test` installs what the build and the tests need (as root), then builds and runs the
# tests on a new Xvfb. `./run.sh` builds and starts the program under Mono on the current display,
# or on a new Xvfb where there is none. Both build the stand-ins of stubs/ and put them on their paths.
set -e
cd "$(dirname "$0")"
if [ "$1" = test ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-devel libmono-system-windows-forms4.0-cil \
        xvfb fonts-droid-fallback gcc libc6-dev
fi
mkdir -p stubs/out
gcc -shared -fPIC -o stubs/out/libntdll.so stubs/ntdll.c
export PATH="$PWD/stubs:$PATH" LD_LIBRARY_PATH="$PWD/stubs/out${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
if [ "$1" = test ]; then
    exec xvfb-run -a -s "-screen 0 1280x800x24" dotnet test tests/PelbeFen.Tests
fi
dotnet build src --nologo -v q
if [ -n "$DISPLAY" ]; then
    exec mono src/bin/Debug/net48/PelbeFen.exe
fi
exec xvfb-run -a -s "-screen 0 1280x800x24" mono src/bin/Debug/net48/PelbeFen.exe
