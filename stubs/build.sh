#!/usr/bin/env bash
# Builds the program and its stand-ins: the board (stubs/board) and the pty modem-line library (stubs/pty).
set -e
cd "$(dirname "$0")/.."
gcc -shared -fPIC -O2 -o stubs/pty/libptymodem.so stubs/pty/ptymodem.c -ldl
dotnet build -c Release -v q -nologo src/Servosteuerung.vbproj
dotnet build -c Release -v q -nologo stubs/board/Servoboard.vbproj
