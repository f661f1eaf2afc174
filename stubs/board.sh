#!/usr/bin/env bash
# Starts the stand-in board (stubs/Board) on a pseudo-terminal linked at /dev/ttyUSB0, runs the
# given command with the stand-in for a UART's modem lines (stubs/modemlines.c) preloaded, and
# stops the board when the command ends. The board reads the levels of its input lines and its
# A/D reading from $BOARD_INPUTS, and writes each line it receives to $BOARD_LOG.
set -e
here=$(cd "$(dirname "$0")" && pwd)
port=/dev/ttyUSB0
export BOARD_INPUTS=${BOARD_INPUTS:-/tmp/board-inputs} BOARD_LOG=${BOARD_LOG:-/tmp/board.log}
mkdir -p "$here/obj"
gcc -shared -fPIC -o "$here/obj/modemlines.so" "$here/modemlines.c" -ldl
dotnet build "$here/Board/Board.vbproj" -nologo -v q
touch "$BOARD_INPUTS"
socat PTY,link=$port,raw,echo=0 EXEC:"mono $here/Board/bin/Debug/net48/Board.exe $BOARD_INPUTS" 2>>"$BOARD_LOG" &
trap "kill $!" EXIT
while [ ! -e $port ]; do sleep 0.1; done
LD_PRELOAD=$here/obj/modemlines.so MONO_IOMAP=all "$@"
