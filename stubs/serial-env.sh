# Sourced by stubs/start.sh and tests/run.sh: builds the modem-line library (modemlines.c),
# starts the cable (cable.sh) until the shell exits, and sets what Mono needs on this machine:
# the library preloaded, the font mapping of fonts.conf, no X input method (typing under
# Xvfb crashed Mono inside Xutf8LookupString), and a UTF-8 locale, so that the system code page
# holds Chinese text as a Chinese Windows' does (else Mono's is ASCII).
stubs=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
export GARTENEX_PORT=${GARTENEX_PORT:-/dev/ttyS90} GARTENEX_DEVICE=${GARTENEX_DEVICE:-/dev/ttyS91}
mkdir -p "$stubs/obj"
gcc -shared -fPIC -O2 -o "$stubs/obj/libmodemlines.so" "$stubs/modemlines.c" -ldl
for end in "$GARTENEX_PORT" "$GARTENEX_DEVICE"; do [ -L "$end" ] && rm -f "$end"; done
"$stubs/cable.sh" &
cable=$!
trap 'status=$?; kill $cable 2>/dev/null; wait $cable || true; exit $status' EXIT
while [ ! -e "$GARTENEX_PORT" ] || [ ! -e "$GARTENEX_DEVICE" ]; do sleep 0.1; done
export LD_PRELOAD="$stubs/obj/libmodemlines.so" FONTCONFIG_FILE="$stubs/fonts.conf" MONO_WINFORMS_XIM_STYLE=disabled LC_ALL=C.UTF-8
