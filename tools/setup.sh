#!/bin/bash
# Setup: installs from Debian's packages what the parts need to build and run here (run as root).
set -e
export DEBIAN_FRONTEND=noninteractive
apt-get update -qq
apt-get install -y -qq mono-runtime libmono-system-windows-forms4.0-cil xvfb xauth gcc libc6-dev > /dev/null
# the Windows-host stand-in (stubs/winhost), built into stubs/winhost/build/
bash "$(dirname "$0")/../stubs/winhost/make.sh"
