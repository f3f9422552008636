#!/bin/bash
# Lays out the drive root ($WINHOST_ROOT) as the product's install does: drives C: and D: (the
# PC's disks) and E: (the USB stick with the updater), the state folders, the dash folder's tools
# (dash/: EnableHORM.bat, UpdateBIOS.bat, TouchCal.exe), devcon.exe beside the app, and each built
# program (its output folder with its dlls) where QuickStart starts it. A program that is not built yet is left out; files
# already on the drives stay.
set -e
repo=$(cd "$(dirname "$0")/../.." && pwd)
root=${WINHOST_ROOT:?WINHOST_ROOT names the drive root}
config=${CONFIGURATION:-Debug}
# a new root is the embedded unit: EMBMode.inf (without it QuickStart starts the debug copy on D:)
[ -d "$root/C" ] || embedded=1
mkdir -p "$root/C/Program Files/PortableFlowmeter/state" \
	"$root/D/Program Files/PortableFlowmeter/state" "$root/D/Flowmeter/state" "$root/D/Flowmeter/Sites" \
	"$root/E" "$root/C/Program Files/PortableFlowmeter/dash"
cp -L "$repo/stubs/winhost/dash/"* "$root/C/Program Files/PortableFlowmeter/dash/"
[ -z "$embedded" ] || touch "$root/D/Program Files/PortableFlowmeter/state/EMBMode.inf"
place() { # built program, folder on the drives
	if [ -f "$repo/$1" ]; then
		mkdir -p "$root/$2"
		cp -a "$(dirname "$repo/$1")/." "$root/$2/"
	fi
}
place "006_PortablePCApp/src/bin/$config/PortablePCApp.exe" "C/Program Files/PortableFlowmeter/app"
# the app ships devcon beside itself (clsEthernetControl runs it only when it is there)
[ ! -d "$root/C/Program Files/PortableFlowmeter/app" ] || cp -L "$repo/stubs/winhost/system32/devcon.exe" "$root/C/Program Files/PortableFlowmeter/app/"
place "001_GarleRix/src/bin/$config/GarleRix.exe" "C/Program Files/PortableFlowmeter/dash"
place "004_Flashinator/src/bin/$config/Flashinator.exe" "E/PortableFlowmeter/updater"
