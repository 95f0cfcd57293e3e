#!/usr/bin/env bash
# Builds EVVINIA-Doctor and starts it under Mono.
# The working folder run/ is where the program's c:\ paths resolve (MONO_IOMAP=all):
#   run/c:/EVVINIADirPro1                  the data folder (gdrivetouse & gusenetdirectory)
#   run/c:/Program Files/EVVINIADirNet     the installation source Installation copies from (data/)
#   run/c:/Program Files (x86)/EVVINIADirNet   the same, for the Program Files (x86) tick
# data/ is also served on http://localhost:8080/ : the start page of the shipped Rules and the
# stand-in for the download site. Delete run/ to start again from Installation.
set -euo pipefail
root=$(cd "$(dirname "$0")/.." && pwd)
dotnet build "$root/src/EVVINIADoctorNetVersion10.vbproj" -nologo -v q -o "$root/run/bin"
cd "$root/run"
mkdir -p "c:/EVVINIADirPro1"
# The pictures the data names are looked for in the data folder; Installation copies only the data files.
cp "$root"/data/*.png "$root"/data/*.bmp "c:/EVVINIADirPro1/"
for src in "c:/Program Files/EVVINIADirNet" "c:/Program Files (x86)/EVVINIADirNet"; do
  mkdir -p "$src" && cp -r "$root/data/." "$src/"
done
if ! (exec 3<>/dev/tcp/127.0.0.1/8080) 2>/dev/null; then
  python3 -m http.server 8080 --bind 127.0.0.1 --directory "$root/data" >/dev/null 2>&1 &
  trap 'kill $! 2>/dev/null' EXIT
fi
export MONO_IOMAP=all
if [ -n "${DISPLAY:-}" ]; then
  mono bin/EVVINIADoctorNetVersion10.exe
else
  # A window manager activates the windows, as the forms' Activated handlers expect.
  if ! dpkg -s openbox >/dev/null 2>&1; then
    apt-get update -qq
    DEBIAN_FRONTEND=noninteractive apt-get install -y -qq openbox >/dev/null
  fi
  xvfb-run -a -s "-screen 0 1280x1024x24" sh -c 'openbox & mono bin/EVVINIADoctorNetVersion10.exe'
fi
