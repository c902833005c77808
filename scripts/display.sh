#!/usr/bin/env bash
# Sourced: gives the program a display. Where there is none, starts Xvfb on :${ZALSAREX_DISPLAY:-77}
# with a window manager (Mono raises Form.Activated only through one, and the program loads data there).
if [ -z "$DISPLAY" ]; then
  n=${ZALSAREX_DISPLAY:-77}
  if ! [ -e /tmp/.X11-unix/X$n ]; then
    Xvfb :$n -screen 0 1280x1024x24 -nolisten tcp >/dev/null 2>&1 &
    for i in $(seq 50); do [ -e /tmp/.X11-unix/X$n ] && break; sleep 0.1; done
  fi
  DISPLAY=:$n openbox --replace >/dev/null 2>&1 &
  sleep 1
  export DISPLAY=:$n
fi
