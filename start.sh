#!/usr/bin/env bash
# Builds the program if needed and starts it under Mono (under Xvfb when there is no display).
set -euo pipefail
cd "$(dirname "$0")"
export MONO_IOMAP=all
# The bootloader button starts the PIC programmer named here: the stand-in in stubs/ unless set.
export TIC_PIC_PROGRAMMER="${TIC_PIC_PROGRAMMER:-$PWD/stubs/picprogrammer/P1618QP}"
dotnet build 002_TIC/src/App.vbproj -nologo -v q
cd 002_TIC/src/bin/Debug/net48
if [ -z "${DISPLAY:-}" ]; then exec xvfb-run -a mono App.exe "$@"; else exec mono App.exe "$@"; fi
