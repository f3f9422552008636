#!/bin/bash
# Setup: installs from Debian's packages what the parts need to build and run here (run as root).
set -e
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
# Mono with WinForms and Xvfb, to run the programs; mono-devel, for the test host that `dotnet test`
# starts under Mono (Mono's facade assemblies, System.Runtime among them, System.Runtime.Serialization
# and System.Xml.Linq, which it loads at once); iputils-ping, Linux's ping, which the
# Windows-host stand-in's ping hands its echo requests to; iproute2, ip (network namespaces, veth),
# which the network card's stand-in (stubs/netcard) uses; mbpoll, the Modbus client that the
# README points at the app's Modbus server; python3, which runs the meter stand-in
# (stubs/meter/meter.py); gcc and libmodbus-dev for the native stand-ins (stubs/), built into
# git-ignored folders (the builds copy them beside the assemblies that load them): the Modbus
# engine over libmodbus, the board driver and the Windows host.
apt-get install -y -qq mono-runtime libmono-system-windows-forms4.0-cil mono-devel xvfb xauth iputils-ping \
	iproute2 mbpoll python3 gcc libc6-dev libmodbus-dev > /dev/null
cd "$(dirname "$0")/.."
mkdir -p stubs/mbusslave/build stubs/cgos/build
gcc -shared -fPIC -O2 -o stubs/mbusslave/build/libmbusslave.net.so stubs/mbusslave/mbusslave.c -lmodbus
gcc -shared -fPIC -O2 -o stubs/cgos/build/libCgos.so stubs/cgos/cgos.c
# the Windows-host stand-in (stubs/winhost), built into stubs/winhost/build/
bash stubs/winhost/make.sh
