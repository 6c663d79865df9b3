#!/bin/bash
# Installs what a fresh Debian machine lacks, builds the program and its tests, and runs the tests
# under Mono on the current DISPLAY, or on an Xvfb of its own when there is none.
set -e
cd "$(dirname "$0")"
Packages="mono-devel libmono-system-windows-forms4.0-cil libgdiplus xvfb xauth fonts-dejavu-core"
if ! dpkg -s $Packages >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $Packages >/dev/null
fi
dotnet build tests -v q -nologo
if [ -z "$DISPLAY" ]; then
    Xvfb :77 -screen 0 1280x800x24 >/dev/null 2>&1 &
    trap "kill $! 2>/dev/null" EXIT
    export DISPLAY=:77
    sleep 2
fi
mono "$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    tests/bin/Debug/net48/HTMLLiveView.Tests.dll -noappdomain
