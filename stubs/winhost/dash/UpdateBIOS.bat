@echo off
rem Stand-in for the dash folder's UpdateBIOS.bat (stubs/winhost/dash, laid out by layout.sh):
rem only the board's own flash tool can write its BIOS, so the update is the request that cmd
rem records in the host log, and this machine's BIOS is left as it is.
echo BIOS update completed. Restart the computer to use the new BIOS.
