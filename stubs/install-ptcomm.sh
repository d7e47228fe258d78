#!/bin/bash
# Installs the PTComm Manager stand-in (stubs/PtComm) where GetSerialPortNames looks for it:
# /PtComm/PtComm.exe, which Process.Start("c:\PtComm\PtComm.exe") runs under Mono, and a file
# literally named c:\PtComm\PtComm.exe in the folder given (the program's start folder), which
# File.Exists finds. Then it creates the manager's registry keys, as the real installer does.
# Usage: install-ptcomm.sh START_FOLDER   (after the build; HKLM needs root or MONO_REGISTRY_PATH)
set -e
exe="$(dirname "$(readlink -f "$0")")/PtComm/bin/Release/net48/PtComm.exe"
mkdir -p /PtComm
cp "$exe" /PtComm/PtComm.exe
cp "$exe" "$1/c:\\PtComm\\PtComm.exe"
mono /PtComm/PtComm.exe /install
