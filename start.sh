#!/usr/bin/env bash
# Builds X-StreamLoader and starts it under Mono with the stand-ins from stubs/ (see README),
# under xvfb-run where there is no display.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
app="$root/src/bin/Debug/net48"
dotnet build "$root/src" -nologo -v q
source "$root/stubs/env.sh"
trap 'kill $webservices_pid 2>/dev/null' EXIT
link_program_folder "$app"
cd "$app"
if [ -n "${DISPLAY:-}" ]; then
  mono X-StreamLoader.exe "$@"
else
  xvfb-run -a -s "-screen 0 1024x768x24" mono X-StreamLoader.exe "$@"
fi
