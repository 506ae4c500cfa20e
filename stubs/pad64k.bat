#!/bin/sh
# Stand-in for the pad64k.bat pad script: pads the named file with zero bytes up to 64 KiB (65536 bytes);
# a larger file stays as it is.
truncate -s '>65536' "$1"
