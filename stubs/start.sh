#!/bin/bash
# Stand-in for a Windows machine's serial ports. Under Mono the port list holds /dev/tty names,
# on which frm_Main's Load fails; so this runs in a private mount namespace whose /dev lists no
# tty device, with MONO_IOMAP=all for the program's backslash paths. "start.sh --run CMD ..."
# runs CMD there (the tests). Else it builds the program and starts it with the arguments given.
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
dotnet build -nologo -v q "$top/src/PCC.vbproj" >/dev/null
cd "$top/src/bin/Debug/net48"
exec mono PCC.exe "$@"
