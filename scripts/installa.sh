#!/usr/bin/env bash
# Installs what the build, the program and the tests need on this machine, where it is missing:
# Mono (runs the net48 program), Xvfb, openbox and imagemagick (a display with a window manager
# and screenshots without a screen), MariaDB (the database behind stubs/SqlServer), the Italian locale
# and Liberation Sans in place of the forms' Microsoft Sans Serif (DejaVu Sans, taller, leaves combo rows blank).
set -e
mancanti=""
command -v mono >/dev/null || mancanti="$mancanti mono-complete"
command -v Xvfb >/dev/null || mancanti="$mancanti xvfb xauth"
command -v openbox >/dev/null || mancanti="$mancanti openbox"
command -v xdpyinfo >/dev/null || mancanti="$mancanti x11-utils"
command -v mariadbd >/dev/null || mancanti="$mancanti mariadb-server mariadb-client"
command -v import >/dev/null || mancanti="$mancanti imagemagick"
command -v locale-gen >/dev/null || mancanti="$mancanti locales"
[ -d /usr/share/fonts/truetype/liberation ] || mancanti="$mancanti fonts-liberation"
if [ -n "$mancanti" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $mancanti >/dev/null
fi
if ! locale -a 2>/dev/null | grep -qi '^it_IT.utf8$'; then
  grep -q '^it_IT.UTF-8 UTF-8' /etc/locale.gen 2>/dev/null || echo 'it_IT.UTF-8 UTF-8' >> /etc/locale.gen
  locale-gen >/dev/null
fi
if ! grep -qs 'Microsoft Sans Serif' /etc/fonts/local.conf; then
  cat > /etc/fonts/local.conf <<'XML'
<?xml version="1.0"?>
<!DOCTYPE fontconfig SYSTEM "fonts.dtd">
<fontconfig>
  <alias>
    <family>Microsoft Sans Serif</family>
    <prefer><family>Liberation Sans</family></prefer>
  </alias>
</fontconfig>
XML
  fc-cache -f >/dev/null 2>&1 || true
fi
