#!/bin/bash
# Builds and runs the tests under Xvfb, with the serial modem-line stand-in (stubs/modem_lines.sh).
here=$(cd "$(dirname "$0")/.." && pwd)
"$here/stubs/modem_lines.sh" /tmp/fctool-serial.config
export MONO_CONFIG=/tmp/fctool-serial.config MONO_IOMAP=all
xvfb-run -a -s "-screen 0 1024x768x24" dotnet test "$here/tests/FCTool.Tests" "$@"
