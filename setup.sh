#!/usr/bin/env bash
# Installs Mono and Xvfb where they are missing, then restores and builds the program, the
# stand-ins under stubs/ and the tests. Sourced by test.sh and start.sh.
need=""
for p in mono-complete xvfb xauth; do dpkg -s "$p" > /dev/null 2>&1 || need="$need $p"; done
if [ -n "$need" ]; then
    apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $need > /dev/null || return 1
fi
dotnet build stubs/server/DepositServer.vbproj -v q -nologo | grep -E ": error " && return 1
dotnet build tests/BraleRo.Tests.vbproj -v q -nologo | grep -E ": error " && return 1

# The browser stand-in (stubs/browser/open-url), on PATH under the registration page's name for the
# partner id in the saved settings, or the program's default partner id 1.
config="${XDG_DATA_HOME:-$HOME/.local/share}/PRIRORO/BraleRo.config"
partner=$(sed -n 's:.*<partnerid>\(.*\)</partnerid>.*:\1:p' "$config" 2>/dev/null | head -1)
browser=$(mktemp -d)/browser-stand-in
mkdir -p "$browser/http:/registration.example"
ln -s "$(pwd)/stubs/browser/open-url" "$browser/http:/registration.example/CompanyRegistration.aspx?PartnerID=${partner:-1}"
export PATH="$browser:$PATH"

# Starts the stand-in deposit server on port 8731 with its data in $1 and its output in $2, and
# waits until it answers; the server stops when the calling script ends.
server_answers() { (exec 3<>/dev/tcp/127.0.0.1/8731) 2>/dev/null; }
start_server() {
    mono stubs/server/bin/Debug/net48/DepositServer.exe 8731 "$1" > "$2" 2>&1 &
    server=$!
    trap 'kill $server 2>/dev/null' EXIT
    for i in $(seq 50); do server_answers && break; sleep 0.2; done
}
return 0
