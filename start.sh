#!/usr/bin/env bash
# Builds X-StreamLoader and starts it under Mono with the stand-ins from stubs/ (see README):
# the kernel32 library (preloaded), cmd.exe on PATH, and the web services reached as a proxy.
# Under xvfb-run where there is no display. WEBSERVICES_PORT picks the stand-in's port.
set -euo pipefail
root=$(cd "$(dirname "$0")" && pwd)
app="$root/src/bin/Debug/net48"
work="$root/stubs/bin"
port=${WEBSERVICES_PORT:-8443}
mkdir -p "$work"

dotnet build "$root/src" -nologo -v q
dotnet build "$root/stubs/WebServices" -nologo -v q -o "$work/WebServices"
gcc -shared -fPIC -O2 -o "$work/libkernel32.so" "$root/stubs/kernel32.c"
# Application.StartupPath & ".\favorites.txt" names "<program folder>." under Mono.
ln -sfn "$app" "$app."

# A certificate for the service hosts, trusted for Mono.
if [ ! -f "$work/services.pfx" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=X-StreamLoader web services" \
    -addext "subjectAltName=DNS:streaminfo.example,DNS:www.videohelper.example,DNS:onlinecheck.example" \
    -addext "basicConstraints=critical,CA:TRUE" \
    -keyout "$work/services.key" -out "$work/services.pem" 2>/dev/null
  openssl pkcs12 -export -passout pass: -inkey "$work/services.key" -in "$work/services.pem" -out "$work/services.pfx"
  cert-sync --user "$work/services.pem" >/dev/null
fi
dotnet "$work/WebServices/WebServices.dll" "$port" "$work/services.pfx" "$root/stubs" &
trap 'kill $! 2>/dev/null' EXIT

cd "$app"
export PATH="$root/stubs:$PATH" MONO_IOMAP=all LD_PRELOAD="$work/libkernel32.so" \
  http_proxy="http://127.0.0.1:$port" https_proxy="http://127.0.0.1:$port"
if [ -n "${DISPLAY:-}" ]; then
  mono X-StreamLoader.exe "$@"
else
  xvfb-run -a -s "-screen 0 1024x768x24" mono X-StreamLoader.exe "$@"
fi
