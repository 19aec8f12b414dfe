#!/bin/bash
# Builds everything and runs the tests under Xvfb against the web service stand-in, which it
# starts on 127.0.0.1:8089 unless it already answers there, and stops again afterwards.
set -e
cd "$(dirname "$0")"
dotnet build tests/ELVONIAAVL.Tests.vbproj -nologo -v q
if ! (exec 3<>/dev/tcp/127.0.0.1/8089) 2>/dev/null; then
    mkdir -p stubs/AVLServer/tmp
    TMPDIR="$PWD/stubs/AVLServer/tmp" mono stubs/AVLServer/bin/AVLServer.exe > stubs/AVLServer/tmp/server.log 2>&1 &
    SERVER=$!
    trap 'kill $SERVER' EXIT
    for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8089) 2>/dev/null && break; sleep 0.2; done
fi
xvfb-run -a -s "-screen 0 1280x1024x24" dotnet test tests/ELVONIAAVL.Tests.vbproj --no-build
