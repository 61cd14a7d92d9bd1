#!/bin/bash
# Stand-in for the serial hardware's modem lines: a pty has no DTR/RTS, so Mono's SerialPort.Open()
# fails there ("Inappropriate ioctl for device"). This writes a Mono config file (use it as
# MONO_CONFIG) made of /etc/mono/config with MonoPosixHelper's set_signal answered by libc's isatty.
# Usage: stubs/modem_lines.sh FILE
sed 's#</configuration>#<dllmap dll="MonoPosixHelper" os="!windows"><dllentry dll="libc.so.6" name="set_signal" target="isatty"/></dllmap>\n<dllmap dll="MonoPosixHelper" target="$mono_libdir/libMonoPosixHelper.so" os="!windows"/>\n</configuration>#' /etc/mono/config > "$1"
