#!/bin/sh
# Builds the program and starts it from its own folder (language files, Sound, stand-in cameras),
# under Xvfb with a window manager and a system tray (for the tray icon) when no display is set.
set -e
cd "$(dirname "$0")"
dotnet build src/WindowsApplicationwebcamfirst.vbproj -c Release -nologo -v q
cd src/bin/Release/net48
export MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
    exec xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & trayer --edge top --align right --widthtype pixel --width 100 --height 24 & sleep 1; exec mono WindowsApplicationwebcamfirst.exe'
fi
exec mono WindowsApplicationwebcamfirst.exe
