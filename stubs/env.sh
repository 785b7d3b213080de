# Sourced by start.sh and tests/run: builds the stand-ins in stubs/ (see README), starts the web
# services stand-in as a local proxy with a certificate trusted for Mono, and exports what Mono
# needs: the kernel32 library preloaded, cmd.exe on PATH, "\" paths and the proxy.
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
work="$stubs/bin"
port=${WEBSERVICES_PORT:-8443}
mkdir -p "$work"
dotnet build "$stubs/WebServices" -nologo -v q -o "$work/WebServices" >/dev/null
gcc -shared -fPIC -O2 -o "$work/libkernel32.so" "$stubs/kernel32.c"
# Mono's store files a certificate under the hash of its name, so each one gets a name of its own.
if [ ! -f "$work/services.pfx" ]; then
  openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=X-StreamLoader web services $(date +%s%N)" \
    -addext "subjectAltName=DNS:streaminfo.example,DNS:www.videohelper.example,DNS:onlinecheck.example" \
    -addext "basicConstraints=critical,CA:TRUE" \
    -keyout "$work/services.key" -out "$work/services.pem" 2>/dev/null
  openssl pkcs12 -export -passout pass: -inkey "$work/services.key" -in "$work/services.pem" -out "$work/services.pfx"
fi
cert-sync --user "$work/services.pem" >/dev/null
dotnet "$work/WebServices/WebServices.dll" "$port" "$work/services.pfx" "$stubs" &
webservices_pid=$!
for _ in $(seq 50); do (exec 3<>"/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.2; done
kill -0 "$webservices_pid"  # still running: the port was free
export PATH="$stubs:$PATH" MONO_IOMAP=all LD_PRELOAD="$work/libkernel32.so" \
  http_proxy="http://127.0.0.1:$port" https_proxy="http://127.0.0.1:$port"
# Application.StartupPath & ".\favorites.txt" names "<program folder>." under Mono.
link_program_folder() { ln -sfn "$1" "$1."; }
