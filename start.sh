#!/bin/bash
# Starts MESSeries as its users run it: the MES server stand-in first where it isn't running, then
# the program, under Xvfb where no display is set. Build first (see README).
cd "$(dirname "$0")"
export MONO_IOMAP=all APPDATA="${APPDATA:-$HOME/.local/share/MESSeries-AppData}"
mkdir -p "$APPDATA"
if ! (exec 3<>/dev/tcp/127.0.0.1/8090) 2>/dev/null; then
  (cd stubs/MESServer/bin/Debug && exec mono MESServer.exe >> MESServer.log 2>&1) &
  for i in $(seq 50); do (exec 3<>/dev/tcp/127.0.0.1/8090) 2>/dev/null && break; sleep 0.2; done
fi
if [ -z "$DISPLAY" ]; then
  # A window manager gives the windows their title bars and focus; twm opens its fonts only in the C locale.
  exec xvfb-run -a -s "-screen 0 1280x800x24" bash -c "LANG=C twm & exec mono src/bin/Debug/MESSeries.exe"
fi
exec mono src/bin/Debug/MESSeries.exe
