#!/usr/bin/env bash
# Starts the STAND-IN for the vendor's servers (stubs/portal: CI-Cloud-Portal web service and
# download server) on https://127.0.0.1:443 for tests. Run as root on Debian; safe to run again:
# it keeps the certificate, rebuilds, lays the download tree anew and replaces a running stand-in.
#   - certificate for portal.example, testportal.example, downloads.example, downloads.vendor.example,
#     localhost in stubs/.run/, trusted system-wide and by Mono (update-ca-certificates)
#   - /etc/hosts line for those names
#   - builds src/, stubs/CI-Sign, stubs/autoupdate and stubs/portal
#   - download tree stubs/.run/downloads/base/{ci-sign,galveno-sign}/ from the build outputs
#   - uploads land in stubs/.run/store/<customer id>/{files,user}/; log in stubs/.run/portal.log
set -euo pipefail

STUBS=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
REPO=$(dirname "$STUBS")
RUN="$STUBS/.run"
DL="$RUN/downloads/base"
NAMES="portal.example testportal.example downloads.example downloads.vendor.example"
mkdir -p "$RUN" "$RUN/store" "$DL/ci-sign" "$DL/galveno-sign"

# --- certificate (only when missing), trusted by the system and by Mono
need=()
command -v openssl >/dev/null || need+=(openssl)
command -v update-ca-certificates >/dev/null || need+=(ca-certificates)
command -v curl >/dev/null || need+=(curl)
if [ ${#need[@]} -gt 0 ]; then apt-get update -qq && apt-get install -y -qq "${need[@]}"; fi
if [ ! -s "$RUN/portal.crt" ] || [ ! -s "$RUN/portal.key" ]; then
    san=$(printf 'DNS:%s,' $NAMES localhost)
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=CI-Cloud-Portal stand-in" \
        -addext "subjectAltName=${san%,}" -keyout "$RUN/portal.key" -out "$RUN/portal.crt" 2>/dev/null
fi
CA=/usr/local/share/ca-certificates/ci-cloud-portal-stand-in.crt
if ! cmp -s "$RUN/portal.crt" "$CA"; then
    cp "$RUN/portal.crt" "$CA"
    update-ca-certificates >/dev/null   # with ca-certificates-mono this also fills Mono's store
fi
# Mono's store again, in case Mono came after the certificate (cert-sync only adds; fast)
if command -v cert-sync >/dev/null; then cert-sync --quiet /etc/ssl/certs/ca-certificates.crt; fi

# --- host names on loopback
HOSTS_LINE="127.0.0.1 $NAMES"
grep -qxF "$HOSTS_LINE" /etc/hosts || echo "$HOSTS_LINE" >> /etc/hosts

# --- builds
build() {   # quiet; the whole output only when it fails
    if ! dotnet build "$1" -nologo > "$RUN/build.log" 2>&1; then cat "$RUN/build.log" >&2; exit 1; fi
}
target() { dotnet msbuild "$1" -nologo -getProperty:TargetPath; }
build "$REPO/src"
build "$STUBS/portal"
PROGRAM=$(target "$REPO/src")
PORTAL_DLL=$(target "$STUBS/portal")
fileversion() { dotnet "$PORTAL_DLL" --file-version "$1"; }

# --- download tree: version files hold the exact FileVersion, no newline
publish() {   # publish EXE: copies EXE and EXE.config into base/galveno-sign/
    cp -f "$1" "$1.config" "$DL/galveno-sign/"
}
printf '%s' "$(fileversion "$PROGRAM")" > "$DL/ci-sign/Version-galveno-sign-cloud-config.txt"
publish "$PROGRAM"
for proj in "$STUBS/CI-Sign" "$STUBS/autoupdate"; do
    build "$proj"
    publish "$(target "$proj")"
done
printf '%s' "$(fileversion "$DL/galveno-sign/CI-Sign.exe")" > "$DL/galveno-sign/Version7.txt"

# --- (re)start the server: stop the previous stand-in (from the pid file, or the portal.dll
# that holds 127.0.0.1:443 if the run folder was removed meanwhile)
olds=$(cat "$RUN/portal.pid" 2>/dev/null || true)
olds="$olds $(ss -Hltnp 'sport = :443' 2>/dev/null | grep -o 'pid=[0-9]*' | cut -d= -f2 || true)"
for old in $olds; do
    if kill -0 "$old" 2>/dev/null && tr '\0' ' ' < "/proc/$old/cmdline" | grep -q "portal.dll"; then
        kill "$old"
        for _ in $(seq 50); do kill -0 "$old" 2>/dev/null || break; sleep 0.1; done
    fi
done
rm -f "$RUN/portal.pid"
setsid nohup dotnet "$PORTAL_DLL" --downloads "$RUN/downloads" --data "$STUBS/portal/data.xml" \
    --store "$RUN/store" --cert "$RUN/portal.crt" --key "$RUN/portal.key" --port 443 \
    < /dev/null >> "$RUN/portal.log" 2>&1 &
pid=$!
echo "$pid" > "$RUN/portal.pid"
for _ in $(seq 120); do
    if curl -sf -o /dev/null https://portal.example/; then
        echo "portal stand-in running (pid $pid), log $RUN/portal.log"
        exit 0
    fi
    if ! kill -0 "$pid" 2>/dev/null; then break; fi
    sleep 0.5
done
echo "start.sh: the portal stand-in did not answer; end of $RUN/portal.log:" >&2
tail -n 30 "$RUN/portal.log" >&2
exit 1
