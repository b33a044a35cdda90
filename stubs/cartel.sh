#!/usr/bin/env bash
# Stand-in for the ASCII sign: a pseudo-terminal linked at /dev/ttyUSB0 (or at the path given) that
# prints each byte the program sends to it as its decimal code, one a line, as it arrives.
exec socat -u PTY,link="${1:-/dev/ttyUSB0}",raw,echo=0 STDOUT > >(stdbuf -oL od -An -tu1 -w1 -v)
