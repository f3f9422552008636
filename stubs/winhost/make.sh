#!/bin/bash
# Builds the Windows-host stand-in library (winhost.c, winapi.c) into stubs/winhost/out/, with the
# names under which Mono looks for the Windows DLLs that the programs declare.
set -e
cd "$(dirname "$0")"
mkdir -p out
gcc -O2 -Wall -Wno-format-truncation -Wno-unused-result -shared -fPIC -o out/libwinhost.so winhost.c winapi.c -ldl
for dll in kernel32 Kernel32 user32 advapi32 coredll; do
	ln -sf libwinhost.so "out/lib$dll.so"
done
