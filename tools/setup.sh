#!/bin/bash
# Setup: installs from Debian's packages what the parts need to build and run here (run as root).
set -e
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-runtime libmono-system-windows-forms4.0-cil xvfb xauth > /dev/null
# Linux's ping, which the Windows-host stand-in's ping hands its echo requests to
apt-get install -y -qq iputils-ping > /dev/null
# ip (network namespaces, veth), which the network card's stand-in (stubs/netcard) uses
apt-get install -y -qq iproute2 > /dev/null
# mbpoll, the Modbus client that the README points at the app's Modbus server
apt-get install -y -qq mbpoll > /dev/null
# python3, which runs the meter stand-in (stubs/meter/meter.py)
apt-get install -y -qq python3 > /dev/null
# Native stand-ins (stubs/), built into git-ignored folders; the builds copy them beside the
# assemblies that load them. Modbus engine over libmodbus; board driver.
apt-get install -y -qq gcc libc6-dev libmodbus-dev > /dev/null
cd "$(dirname "$0")/.."
mkdir -p stubs/mbusslave/build stubs/cgos/build
gcc -shared -fPIC -O2 -o stubs/mbusslave/build/libmbusslave.net.so stubs/mbusslave/mbusslave.c -lmodbus
gcc -shared -fPIC -O2 -o stubs/cgos/build/libCgos.so stubs/cgos/cgos.c
# the Windows-host stand-in (stubs/winhost), built into stubs/winhost/build/
bash stubs/winhost/make.sh
