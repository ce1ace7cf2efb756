#!/bin/sh
# Builds the program and starts it from its own folder (language files, Sound, stand-in cameras),
# under Xvfb with a window manager when no display is set.
set -e
cd "$(dirname "$0")"
dotnet build src/WindowsApplicationwebcamfirst.vbproj -c Release -nologo -v q
cd src/bin/Release/net48
export MONO_IOMAP=all
if [ -z "$DISPLAY" ]; then
    exec xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & exec mono WindowsApplicationwebcamfirst.exe'
fi
exec mono WindowsApplicationwebcamfirst.exe
