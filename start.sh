#!/bin/bash
# Builds HTML Live View and starts it under Mono in the current working directory, where
# ProgramSettings.txt is read and written, on $DISPLAY or on an Xvfb of its own when there is none.
set -e
Root="$(cd "$(dirname "$0")" && pwd)"
dotnet build "$Root/src" -v q -nologo >/dev/null
if [ -z "$DISPLAY" ]; then
    Xvfb :78 -screen 0 1280x800x24 >/dev/null 2>&1 &
    export DISPLAY=:78
    sleep 2
fi
exec mono "$Root/src/bin/Debug/net48/HTMLLiveView.exe"
