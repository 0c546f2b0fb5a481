#!/usr/bin/env bash
# Builds the program, its tests and the modem-line stand-in and runs the tests under Mono, on a virtual display of their own.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build -nologo -v q SerialPortRelay.Tests.vbproj
mkdir -p ../stubs/bin
gcc -shared -fPIC -o ../stubs/bin/modemlines.so ../stubs/modemlines.c -ldl
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
runner=(env LD_PRELOAD="$PWD/../stubs/bin/modemlines.so" mono "${packages%/}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" bin/Debug/net48/SerialPortRelay.Tests.dll -parallel none)
xvfb-run -a "${runner[@]}"
