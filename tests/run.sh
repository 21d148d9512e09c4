#!/bin/sh
# Builds everything and runs all the tests under Xvfb, with a Mono registry (HOME) of their own.
set -e
cd "$(dirname "$0")/.."
dotnet build tests/SkypeCallReminder.Tests.vbproj -v q -nologo
mkdir -p "/Program Files/Windows Media Player"
cp stubs/wmplayer.exe "/Program Files/Windows Media Player/wmplayer.exe"
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net452/xunit.console.exe"
export HOME="$(mktemp -d)" LANG=en_US.UTF-8
cd tests/bin/Debug/net48
xvfb-run -a -s "-screen 0 1600x1000x24" mono "$runner" SkypeCallReminder.Tests.exe -parallel none -noshadow "$@"
