#!/bin/bash
# Installs what is missing (Mono, Xvfb, gcc and X11 headers for stubs/User32, xdotool for key presses), builds every
# project and runs the tests under Mono and Xvfb.
set -o pipefail
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xauth >/dev/null \
   || ! command -v gcc >/dev/null || [ ! -f /usr/include/X11/Xlib.h ] || ! command -v xdotool >/dev/null; then
  export DEBIAN_FRONTEND=noninteractive
  apt-get update -q && apt-get install -y -q mono-complete xvfb xauth gcc libx11-dev xdotool || exit 1
fi
export MONO_IOMAP=all
dotnet build MELVANIA.slnx -nologo -v q || exit 1
xvfb-run -a -s "-screen 0 1280x1024x24 -noreset" dotnet test MELVANIA.slnx --no-build -nologo -m:1
