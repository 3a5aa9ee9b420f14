#!/bin/bash
# bash run.sh start: builds and starts the program; bash run.sh test: builds and runs the tests.
# Either way the stand-ins from stubs/ run beside it: the web service on localhost, stopped when
# the program or the tests end, and WMI's, copied into the program's folder.
set -e
cd "$(dirname "$0")"
packages="mono-runtime mono-devel libmono-system-windows-forms4.0-cil libmono-system-web-services4.0-cil xvfb xauth"
if ! dpkg -s $packages >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $packages >/dev/null
fi

dotnet build -nologo -v q stubs/Stubs.vbproj
mono stubs/bin/Debug/net48/Stubs.exe src/App.config stubs/news.txt &
trap "kill $!" EXIT

if [ "$1" = test ]; then
    dotnet build -nologo -v q tests/Tests.vbproj
    cp stubs/bin/Debug/net48/Stubs.exe tests/bin/Debug/net48/
    xvfb-run -a mono "${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe" tests/bin/Debug/net48/Tests.dll
else
    dotnet build -nologo -v q src/App.vbproj
    cp stubs/bin/Debug/net48/Stubs.exe src/bin/Debug/net48/
    if [ -n "$DISPLAY" ]; then mono src/bin/Debug/net48/App.exe; else xvfb-run -a mono src/bin/Debug/net48/App.exe; fi
fi
