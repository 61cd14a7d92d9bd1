#!/bin/bash
# Starts FCTool against the camera stand-in: builds, joins ./run/COM1 to ./run/camera with socat,
# starts the stand-in on ./run/camera and FCTool.exe in ./run, and stops what it started when
# FCTool ends. FCtool.ini stays in ./run between starts.
here=$(cd "$(dirname "$0")" && pwd)
dotnet build -v q -nologo "$here/src/FCTool.vbproj" >/dev/null || exit 1
dotnet build -v q -nologo "$here/stubs/Camera/Camera.vbproj" >/dev/null || exit 1
mkdir -p "$here/run" && cd "$here/run" || exit 1
"$here/stubs/modem_lines.sh" serial.config
export MONO_CONFIG="$PWD/serial.config" MONO_IOMAP=all
rm -f COM1 camera
socat pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=camera & socat_pid=$!
while [ ! -e COM1 ] || [ ! -e camera ]; do sleep 0.1; done
mono "$here/stubs/Camera/bin/Debug/net48/Camera.exe" camera & camera_pid=$!
mono "$here/src/bin/Debug/net48/FCTool.exe"
kill $camera_pid $socat_pid 2>/dev/null
