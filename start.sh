#!/usr/bin/env bash
# Starts BraleRo as its users start it: the stand-in deposit server (unless one already answers on
# port 8731), then the program itself, under Xvfb when there is no display. The settings folder is
# $XDG_DATA_HOME/PRIRORO (by default ~/.local/share/PRIRORO); the server keeps received documents
# in $DEPOSIT_DATA (by default stubs/server/data).
set -u
cd "$(dirname "$0")"
. ./setup.sh || exit 1
if ! (exec 3<>/dev/tcp/127.0.0.1/8731) 2>/dev/null; then
    mono stubs/server/bin/Debug/net48/DepositServer.exe 8731 "${DEPOSIT_DATA:-$(pwd)/stubs/server/data}" &
    server=$!
    trap 'kill $server 2>/dev/null' EXIT
    for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8731) 2>/dev/null && break; sleep 0.2; done
fi
cd src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then
    mono BraleRo.exe
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono BraleRo.exe
fi
