#!/bin/sh
# Builds the program and its tests, then runs the tests under Mono on a 240 x 320 Xvfb screen, with
# the device's \Windows folder (stubs/windows) linked as /windows.
set -e
cd "$(dirname "$0")/.."
root=$PWD
dotnet build tests/WP7V2.Tests.vbproj
ln -sfn "$root/stubs/windows" /windows
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
cd tests/bin/Debug/net48
FONTCONFIG_FILE="$root/stubs/fonts.conf" MONO_IOMAP=all \
  xvfb-run -a -s "-screen 0 240x320x24" \
  mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" WP7V2.Tests.dll -noshadow "$@"
