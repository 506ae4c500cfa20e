#!/bin/sh
# Stand-in for the pad32k.bat pad script: pads the named file with zero bytes up to 32 KiB (32768 bytes);
# a larger file stays as it is.
truncate -s '>32768' "$1"
