# Sourced by scripts/test and scripts/start: builds the program and the stand-ins in stubs/, and
# gives them a display.
set -e
ROOT=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
export MONO_IOMAP=all
export PATH="$ROOT/stubs/xdg-open:$PATH"
export XDG_OPEN_LOG="${XDG_OPEN_LOG:-$ROOT/.run/xdg-open.log}"
mkdir -p "$ROOT/.run"
if [ -z "$DISPLAY" ]; then
    export DISPLAY=:${XVFB_DISPLAY:-97}
    if ! xdpyinfo >/dev/null 2>&1; then
        Xvfb "$DISPLAY" -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
        for i in $(seq 50); do xdpyinfo >/dev/null 2>&1 && break; sleep 0.2; done
    fi
fi
# Windows' user32.dll: the stand-in, found by Mono's DllImport("user32.dll") as libuser32.so.
gcc -shared -fPIC -O2 -o "$ROOT/.run/libuser32.so" "$ROOT/stubs/user32/user32.c" -lX11
export LD_LIBRARY_PATH="$ROOT/.run${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
