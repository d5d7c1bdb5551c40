#!/usr/bin/env bash
# Starts BraleRo as its users start it: the stand-in deposit server (unless one already answers on
# port 8731), then the program itself, under Xvfb when there is no display. The settings folder is
# $XDG_DATA_HOME/PRIRORO (by default ~/.local/share/PRIRORO); the server keeps received documents
# in $DEPOSIT_DATA (by default stubs/server/data).
set -u
cd "$(dirname "$0")"
. ./setup.sh || exit 1
server_answers || start_server "${DEPOSIT_DATA:-$(pwd)/stubs/server/data}" /dev/stderr
cd src/bin/Debug/net48
if [ -n "${DISPLAY:-}" ]; then
    mono BraleRo.exe
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono BraleRo.exe
fi
