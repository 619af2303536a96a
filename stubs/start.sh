#!/bin/bash
# Stand-in for a Windows machine's serial ports. Under Mono the port list holds /dev/tty names,
# on which frm_Main's Load fails; so this runs in a private mount namespace whose /dev lists no
# tty device, with MONO_IOMAP=all for the program's backslash paths. "start.sh --run CMD ..."
# runs CMD there (the tests). Else it builds the program and the stand-in module, makes the line
# COM1 <-> MODUL with socat in the program's folder, starts the module on MODUL (its output goes
# to modul.log there), then the program with /COM=1 and the arguments given; all ends with it.
set -e
top=$(cd "$(dirname "$0")/.." && pwd)
if [ -z "$PCC_NS" ]; then PCC_NS=1 exec unshare -m --propagation private "$0" "$@"; fi
dev=$(mktemp -d)
mount -t tmpfs tmpfs "$dev"
for n in null zero random urandom full tty; do touch "$dev/$n"; mount --bind "/dev/$n" "$dev/$n"; done
for n in pts shm; do mkdir "$dev/$n"; mount --bind "/dev/$n" "$dev/$n"; done
ln -s pts/ptmx "$dev/ptmx"
mount --move "$dev" /dev && rmdir "$dev"
export MONO_IOMAP=all
if [ "$1" = --run ]; then shift; exec "$@"; fi
for p in src/PCC.vbproj stubs/Modul/Modul.vbproj; do dotnet build -nologo -v q "$top/$p" >/dev/null; done
cd "$top/src/bin/Debug/net48"
trap 'kill $(jobs -p) 2>/dev/null' EXIT
rm -f COM1 MODUL
socat pty,link=COM1,raw,echo=0 pty,link=MODUL,raw,echo=0 &
while [ ! -e MODUL ]; do sleep 0.1; done
mono "$top/stubs/Modul/bin/Debug/net48/Modul.exe" MODUL >modul.log &
mono PCC.exe /COM=1 "$@"
