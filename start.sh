#!/bin/sh
# Starts Skype Call Reminder as a user runs it on this machine: builds it if needed, puts the Windows
# Media Player stand-in where Mono looks for it, creates the Windows Run key in Mono's registry if
# it is missing (Windows always has it) and starts the program from run/, where its data files and
# the Skype stand-in's friends.txt stay.
set -e
cd "$(dirname "$0")"
dotnet build src/SkypeCallReminder.vbproj -v q -nologo > /dev/null
mkdir -p "/Program Files/Windows Media Player" run "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/run"
cp stubs/wmplayer.exe "/Program Files/Windows Media Player/wmplayer.exe"
cd run
LANG=en_US.UTF-8 exec mono "../src/bin/Debug/net48/Skype Call Reminder.exe"
