#!/bin/bash
# Starts StockCountSA from its output folder with the stand-ins in place: the database, the
# settings and libadvapi32.so come with the build; cmd.exe and adb (stubs/bin) go on PATH; the
# alias "adb\" stands for the working directory "<program>\adb\" of the adb pushes. Give
# ADB_TERMINAL (a folder standing for the attached terminal) to send through adb.
here="$(dirname "$(readlink -f "$0")")"
cd "$here/../002_StockCountSA/src/bin/Release/net48" || exit 1
ln -sfn adb 'adb\'
PATH="$here/bin:$PATH" MONO_IOMAP=all exec mono StockCountSA.exe "$@"
