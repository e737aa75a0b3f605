#!/usr/bin/env bash
# Starts Servosteuerung against the board stand-in on /dev/ttyUSB0 (the link in /dev needs root).
# The stand-in runs in this terminal: it prints the program's commands, and each line typed here goes
# to the program as a report line of the board. Ctrl+D ends it. Options go to the stand-in (--mini).
set -e
cd "$(dirname "$0")/.."
bash stubs/build.sh > /dev/null
if [ -L /dev/ttyUSB0 ]; then rm -f /dev/ttyUSB0; fi
( while [ ! -e /dev/ttyUSB0 ]; do sleep 0.2; done
  LD_PRELOAD="$PWD/stubs/pty/libptymodem.so" exec mono src/bin/Release/net48/Servosteuerung.exe ) &
exec mono stubs/board/bin/Release/net48/Servoboard.exe /dev/ttyUSB0 "$@"
