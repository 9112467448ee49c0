#!/usr/bin/env bash
# Builds, starts the lab's server stand-in (stubs/LabServer) on 127.0.0.1:8618 over a fresh copy of
# the demo data (stubs/demo), then starts the program under Mono in the working folder run/.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
dotnet build "$here/MiroRel.sln" -nologo -v q
rm -rf "$here/run" && mkdir -p "$here/run/data" && cp -r "$here/stubs/demo/." "$here/run/data/"
mono "$here/stubs/LabServer/bin/Debug/net48/LabServer.exe" 8618 "$here/run/data" &
server=$!
trap 'kill $server' EXIT
sleep 1
cd "$here/run"
# The login offers a desktop shortcut; Mono takes the desktop folder from XDG_DESKTOP_DIR.
export XDG_DESKTOP_DIR="$here/run/Desktop" && mkdir -p "$XDG_DESKTOP_DIR"
if [ -n "${DISPLAY:-}" ]; then
  mono "$here/src/bin/Debug/net48/MiroRel.exe"
else
  xvfb-run -a mono "$here/src/bin/Debug/net48/MiroRel.exe"
fi
