#!/bin/bash
# Starts the ELVONIA AVL Browser: builds it, starts the web service stand-in on 127.0.0.1:8089
# unless it already answers, then runs the program under Mono through a copy of mono-sgen named
# ELVONIAAVL, so that the program's single-instance check sees a second copy by its name.
set -e
cd "$(dirname "$0")"
dotnet build src/ELVONIAAVL.vbproj -nologo -v q
dotnet build stubs/AVLServer/AVLServer.vbproj -nologo -v q
if ! (exec 3<>/dev/tcp/127.0.0.1/8089) 2>/dev/null; then
    mkdir -p stubs/AVLServer/tmp
    TMPDIR="$PWD/stubs/AVLServer/tmp" nohup mono stubs/AVLServer/bin/AVLServer.exe > stubs/AVLServer/tmp/server.log 2>&1 &
    for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8089) 2>/dev/null && break; sleep 0.2; done
fi
cd src/bin/Debug/net48
[ -x ELVONIAAVL ] || cp /usr/bin/mono-sgen ELVONIAAVL
exec ./ELVONIAAVL ELVONIAAVL.exe
