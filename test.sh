#!/usr/bin/env bash
# Starts the site on a loopback port, runs the tests against it over HTTP, then stops the site.
set -uo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${1:-8090}
"$here/start.sh" "$port" &
site=$!
trap 'kill $site; wait $site' EXIT
for listener in $port $((port + 1000)); do
    until (: > /dev/tcp/127.0.0.1/$listener) 2>/dev/null; do
        kill -0 $site 2>/dev/null || exit 1
        sleep 1
    done
done
CONSERTANDO_URL="http://127.0.0.1:$port/" dotnet test "$here/tests/Consertando.Tests.vbproj"
