@echo off
rem Stand-in for the dash folder's EnableHORM.bat (stubs/winhost/dash, laid out by layout.sh):
rem the write filter of C: resumes from one hibernation file at every start (HORM).
ewfmgr c: -activatehorm
