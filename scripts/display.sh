#!/usr/bin/env bash
# Sourced: gives the program a display. Where there is none, starts Xvfb on :${ZALSAREX_DISPLAY:-77}
# with a window manager (Mono raises Form.Activated only through one, and the program loads data there).
# A display whose server has gone (its socket and lock stay behind) counts as none.
if [ -z "$DISPLAY" ] || ! xdpyinfo >/dev/null 2>&1; then
  n=${ZALSAREX_DISPLAY:-77}
  if ! xdpyinfo -display :$n >/dev/null 2>&1; then
    rm -f /tmp/.X$n-lock /tmp/.X11-unix/X$n
    Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
    for i in $(seq 50); do xdpyinfo -display :$n >/dev/null 2>&1 && break; sleep 0.1; done
  fi
  DISPLAY=:$n openbox --replace >/dev/null 2>&1 &
  sleep 1
  export DISPLAY=:$n
fi
