#!/usr/bin/env bash
# Builds the tests, starts the site (start.sh) on a free loopback port, runs the tests against it
# under Mono, and stops the site by its process id.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build tests/Tests.vbproj -nologo -v q
port=$(python3 -c 'import socket; s = socket.socket(); s.bind(("127.0.0.1", 0)); print(s.getsockname()[1])')
PORT=$port ./start.sh &
site=$!
trap 'kill $site; wait $site' EXIT
export SITE_URL=http://127.0.0.1:$port SITE_ROOT=$PWD/src
for _ in $(seq 120); do
    curl -sf -o /dev/null "$SITE_URL/LoanApplicationRequest.aspx" && break
    kill -0 $site
    sleep 1
done
packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" tests/bin/Tests.dll
