#!/usr/bin/env bash
# Installs what is missing (Debian packages, NuGet restore), builds the program, the stand-ins and
# the tests, starts the stand-in deposit server and runs the tests under Xvfb.
set -u
cd "$(dirname "$0")"
. ./setup.sh || exit 1

work=$(mktemp -d)
export XDG_DATA_HOME="$work/xdg" DEPOSIT_DATA="$work/deposit"
start_server "$DEPOSIT_DATA" "$work/server.log"
kill -0 $server 2>/dev/null || { cat "$work/server.log"; echo "the stand-in server did not start (is port 8731 taken?)"; exit 1; }

xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test tests/BraleRo.Tests.vbproj --no-build \
    --blame-hang-timeout 2m --blame-hang-dump-type none 2>&1 | tee "$work/test.log"
status=${PIPESTATUS[0]}
if grep -q "Test Run Aborted" "$work/test.log"; then
    echo "test run aborted"
else
    sed -nE 's/.*(Passed|Failed)! +- Failed: +([0-9]+), Passed: +([0-9]+).*/\3 passed, \2 failed/p' "$work/test.log"
fi
exit $status
