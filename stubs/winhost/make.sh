#!/bin/bash
# Builds the Windows-host stand-in library (winhost.c, winapi.c) into stubs/winhost/build/, with the
# names under which Mono looks for the Windows DLLs that the programs declare.
set -e
cd "$(dirname "$0")"
mkdir -p build
gcc -O2 -Wall -Wno-format-truncation -Wno-unused-result -shared -fPIC -o build/libwinhost.so winhost.c winapi.c -ldl
for dll in kernel32 Kernel32 user32 advapi32 coredll; do
	ln -sf libwinhost.so "build/lib$dll.so"
done
